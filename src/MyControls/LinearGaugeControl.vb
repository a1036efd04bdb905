Namespace Global.MyControls

    ''' <summary>
    ''' Tape gauge: a horizontal scale that slides under a fixed centre needle, so any value shows
    ''' with its neighbourhood. Ticks every 10 pixels stand for one unit of the value's magnitude
    ''' divided by ten, and every fifth tick is labelled.
    ''' </summary>
    Public Class LinearGaugeControl
        Inherits Control

        Private _Value As Double

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = SystemColors.Window
        End Sub

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(200, 40)
            End Get
        End Property

        Public Property Value As Double
            Get
                Return _Value
            End Get
            Set(value As Double)
                _Value = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim mid As Single = Width / 2
            ' One tick per tenth of the value's order of magnitude, at least 0.1.
            Dim unit As Double = If(_Value = 0, 1, Math.Pow(10, Math.Floor(Math.Log10(Math.Abs(_Value))) - 1))
            unit = Math.Max(unit, 0.1)
            Dim first As Long = CLng(Math.Floor((_Value - mid / 10 * unit) / unit))
            Dim last As Long = CLng(Math.Ceiling((_Value + mid / 10 * unit) / unit))
            Using p As New Pen(ForeColor), b As New SolidBrush(ForeColor), sf As New StringFormat With {.Alignment = StringAlignment.Center}
                For i As Long = first To last
                    Dim x As Single = CSng(mid + (i * unit - _Value) / unit * 10)
                    Dim major As Boolean = i Mod 5 = 0
                    g.DrawLine(p, x, 0, x, If(major, 10, 5))
                    If major Then g.DrawString(FormatNumber(i * unit, If(unit < 1, 1, 0), TriState.True, TriState.False, TriState.False), Font, b, x, 11, sf)
                Next
                g.DrawString(_Value.ToString(), Font, b, mid, Height - Font.Height - 1, sf)
            End Using
            Using p As New Pen(Color.Red, 2)
                g.DrawLine(p, mid, 0, mid, Height - Font.Height - 2)
            End Using
            ControlPaint.DrawBorder(g, ClientRectangle, SystemColors.ActiveBorder, ButtonBorderStyle.Solid)
        End Sub

    End Class

End Namespace
