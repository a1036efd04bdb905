''' <summary>
''' Builds marker shapes as point polygons and returns them as marker sets. The antenna set stacks
''' four polygons along the X axis: a curved dish, a bar, a tapered block and a thin rod. Each
''' polygon starts where the previous one ends, tracked through Xmax. The offset set holds a single
''' triangle.
''' </summary>
Module MarkerSetBuilder


    Function GetAntennaMarkerSet() As MyControls.CircleControl.MarkerSet
        Dim Path As New ArrayList
        Dim X As Single
        Dim Xmax As Single
        Dim i As Single = -18
        Dim Points() As PointF


        ' Samples the parabola at Y = -18, -13, -8 and -3, then stops because 2 > 0. That gives
        ' four points, and the first is X ≈ 0.01856·324 − 0.18 ≈ 5.83.
        Do Until i > 0
            X = 0.01856 * i ^ 2 + 0.01 * i
            Path.Add(New PointF(X, i))

            ' Xmax keeps only the first sampled X, about 5.83, which is the dish rim where the bar
            ' is attached.
            If Xmax = 0 Then Xmax = X

            i += 5
        Loop

        ' Mirrors the points in reverse order to Y = 3, 8, 13 and 18, closing a symmetric
        ' eight-point outline.
        For j As Integer = Path.Count - 1 To 0 Step -1
            Path.Add(New PointF(Path(j).X, -Path(j).Y))
        Next

        Dim AntennaMS As New MyControls.CircleControl.MarkerSet

        Points = Path.ToArray(GetType(PointF))

        AntennaMS.Add(Drawing2D.LinearGradientMode.ForwardDiagonal, Color.FromArgb(150, Color.White), Color.White, Color.Black, 1, Points, 0, MouseButtons.None, True)

        Path = New ArrayList
        Path.Add(New PointF(Xmax, 20))
        Path.Add(New PointF(Xmax + 2.5, 20))
        Path.Add(New PointF(Xmax + 2.5, -20))
        Path.Add(New PointF(Xmax, -20))

        Points = Path.ToArray(GetType(PointF))

        AntennaMS.Add(Drawing2D.LinearGradientMode.ForwardDiagonal, Color.FromArgb(150, Color.White), Color.White, Color.Black, 1, Points, 0, MouseButtons.None, True)

        ' Moves the attachment point to the bar's outer edge, so the tapered block starts flush
        ' against it.
        Xmax += 2.5

        Path = New ArrayList
        Path.Add(New PointF(Xmax, 1.5))
        Path.Add(New PointF(Xmax + 7, 3))
        Path.Add(New PointF(Xmax + 7, -3))
        Path.Add(New PointF(Xmax, -1.5))

        Points = Path.ToArray(GetType(PointF))

        AntennaMS.Add(Drawing2D.LinearGradientMode.ForwardDiagonal, Color.FromArgb(150, Color.Black), Color.Black, Color.Black, 1, Points, 0, MouseButtons.None, True)

        ' Moves past the 7-unit block, so the 22-unit, 1-unit-wide rod starts at its tip.
        Xmax += 7

        Path = New ArrayList
        Path.Add(New PointF(Xmax, 0.5))
        Path.Add(New PointF(Xmax + 22, 0.5))
        Path.Add(New PointF(Xmax + 22, -0.5))
        Path.Add(New PointF(Xmax, -0.5))

        Points = Path.ToArray(GetType(PointF))

        AntennaMS.Add(Color.FromArgb(150, Color.White), Color.Transparent, 0, Points, 0, MouseButtons.None, True)

        Return AntennaMS

    End Function

    Function GetOffsetMarkerSet() As MyControls.CircleControl.MarkerSet
        Dim Path As New ArrayList
        ' Triangle with its tip at X = 33 on the axis, widening to ±5 at X = 38.
        Path.Add(New PointF(33, 0))
        Path.Add(New PointF(38, 5))
        Path.Add(New PointF(38, -5))

        Dim Points() As PointF = Path.ToArray(GetType(PointF))
        Dim InertialMS As New MyControls.CircleControl.MarkerSet

        InertialMS.Add(Color.FromArgb(150, Color.DarkBlue), Color.FromArgb(220, Color.Black), 0, Points, 0, MouseButtons.None, True)

        Return InertialMS

    End Function


End Module
