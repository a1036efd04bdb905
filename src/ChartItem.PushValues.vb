Imports ZedGraph

Partial Public Class ChartItem
    Inherits ZedGraphControl

    ''' <summary>
    ''' Adds one reading to the level and MER curves at x = 0 and moves the older ones one step
    ''' left; readings that leave the 30-step window (x below -30) are dropped.
    ''' </summary>
    Public Sub PushValues(ByVal Level As Double, ByVal Mer As Double)
        PushValue(Me.MasterPane.PaneList("Level [dBm]").CurveList(0), Level)
        PushValue(Me.MasterPane.PaneList("MER [dB]").CurveList(0), Mer)
        Me.AxisChange()
        Me.Invalidate()
    End Sub

    Private Sub PushValue(ByVal Curve As CurveItem, ByVal Value As Double)
        Dim Points As PointPairList = DirectCast(Curve.Points, PointPairList)
        For i As Integer = Points.Count - 1 To 0 Step -1
            Points(i).X -= 1
            If Points(i).X < -30 Then Points.RemoveAt(i)
        Next
        Points.Add(0, Value)
    End Sub

End Class
