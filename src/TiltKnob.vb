' Sets up a 40 by 40 CircleControl as a tilt knob. Its ticks span -90 to 90, with 5 major ticks
' and 2 minor ticks per major tick. The default marker sets are replaced by two outlines given in
' element coordinates: a handle and a round ball.
Imports MyControls
Imports System.Windows.Forms

Public Class TiltKnob
    Inherits CircleControl

    Public Sub New()
        Size = New Drawing.Size(40, 40)
        Me.CircleMode = ReferenceMode.Elements
        TickStartAngle = -90
        TickEndAngle = 90
        MajorTicks = 5
        MajorTickSize = 0.15
        MajorTickStart = 0.85
        MajorTickThickness = 1
        MinorTickSize = 0.08
        MinorTicksPerMajorTick = 2
        MinorTickStart = 0.85
        MinorTickThickness = 1

        Me.MarkerSets.Clear()
        'handle
        Dim MarkerSet As New CircleControl.MarkerSet
        Dim Points As New ArrayList
        Dim Center As New PointF(0.5, 0)
        Dim M As Single = 0.15
        Points.Add(New Drawing.PointF(Center.X - M, Center.Y))
        Points.Add(New Drawing.PointF(Center.X - M, Center.Y + M / 2))
        Points.Add(New Drawing.PointF(Center.X - M / 2, Center.Y + M))
        Points.Add(New Drawing.PointF(Center.X + M / 2, Center.Y + M))
        Points.Add(New Drawing.PointF(Center.X + M, Center.Y + M / 2))
        Points.Add(New Drawing.PointF(Center.X + M, Center.Y - M / 2))
        Points.Add(New Drawing.PointF(Center.X + M / 2, Center.Y - M))
        Points.Add(New Drawing.PointF(Center.X - M / 2, Center.Y - M))
        Points.Add(New Drawing.PointF(Center.X - M, Center.Y - M / 2))
        Points.Add(New Drawing.PointF(Center.X - M, Center.Y))

        ' ArrayList.ToArray with a type gives the typed PointF array that the marker set takes.
        Dim ArrPoints() As Drawing.PointF = CType(Points.ToArray(GetType(PointF)), Drawing.PointF())
        MarkerSet.Add(SystemColors.ControlLight, SystemColors.ActiveBorder, 1, ArrPoints, 0, MouseButtons.Left, True)
        Me.MarkerSets.Add(MarkerSet)

        'Ball
        M = 0.75
        ' Ball: a circle of radius 0.75 around the origin. The upper half is traced from x = -0.75
        ' to 0.75 and the lower half back again, in steps of 0.01, giving about 150 points per
        ' half.
        Points.Clear()
        For x As Single = -M To M Step 0.01
            Dim y As Single = CSng(Math.Sqrt(M ^ 2 - x ^ 2))
            Points.Add(New Drawing.PointF(x, y))
        Next

        For x As Single = M To -M Step -0.01
            Dim y As Single = CSng(-Math.Sqrt(M ^ 2 - x ^ 2))
            Points.Add(New Drawing.PointF(x, y))
        Next

        MarkerSet = New CircleControl.MarkerSet
        ArrPoints = CType(Points.ToArray(GetType(PointF)), Drawing.PointF())
        MarkerSet.Add(Drawing2D.LinearGradientMode.ForwardDiagonal, SystemColors.Control, SystemColors.ControlDark, SystemColors.ActiveBorder, 1, ArrPoints, 0, MouseButtons.None, True)
        Me.MarkerSets.Add(MarkerSet)

    End Sub

End Class
