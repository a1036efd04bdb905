' Stands in for the outside clock control AnalogClockControl.AnalogClock (not served by any registry):
' a round clock face showing the local time, redrawn every second.
Namespace AnalogClockControl

    Public Class AnalogClock
        Inherits Control

        Private WithEvents _Timer As New Timer With {.Interval = 1000, .Enabled = True}

        Public Property Draw1MinuteTicks As Boolean = True
        Public Property Draw5MinuteTicks As Boolean = True
        Public Property HourHandColor As Color = Color.Black
        Public Property MinuteHandColor As Color = Color.Black
        Public Property SecondHandColor As Color = Color.Red
        Public Property TicksColor As Color = Color.Black

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Private Sub _Timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles _Timer.Tick
            Invalidate()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then _Timer.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Dim r As Single = Math.Min(Width, Height) / 2.0F - 2
            g.TranslateTransform(Width / 2.0F, Height / 2.0F)
            Using p As New Pen(TicksColor, 1)
                For i As Integer = 0 To 59
                    Dim five As Boolean = i Mod 5 = 0
                    If (five AndAlso Draw5MinuteTicks) OrElse (Not five AndAlso Draw1MinuteTicks) Then
                        Dim a As Double = i * Math.PI / 30
                        Dim inner As Single = If(five, r * 0.85F, r * 0.93F)
                        g.DrawLine(p, CSng(Math.Sin(a) * inner), CSng(-Math.Cos(a) * inner), CSng(Math.Sin(a) * r), CSng(-Math.Cos(a) * r))
                    End If
                Next
            End Using
            Dim now As Date = Date.Now
            DrawHand(g, HourHandColor, 3, r * 0.5F, ((now.Hour Mod 12) + now.Minute / 60.0) / 12)
            DrawHand(g, MinuteHandColor, 2, r * 0.75F, (now.Minute + now.Second / 60.0) / 60)
            DrawHand(g, SecondHandColor, 1, r * 0.85F, now.Second / 60.0)
        End Sub

        ''' <summary>fraction is the part of a full turn from twelve o'clock.</summary>
        Private Shared Sub DrawHand(ByVal g As Graphics, ByVal c As Color, ByVal width As Single, ByVal length As Single, ByVal fraction As Double)
            Using p As New Pen(c, width)
                Dim a As Double = fraction * 2 * Math.PI
                g.DrawLine(p, 0, 0, CSng(Math.Sin(a) * length), CSng(-Math.Cos(a) * length))
            End Using
        End Sub
    End Class

End Namespace
