' Provides a mouse-driven jog wheel and the event arguments it reports with. A left-button press
' starts a drag, and each mouse move adds the movement along WheelAxe to a pixel count. Whole
' multiples of PixelSensitivity in that count become steps, which Turned applies to Value through
' Fit. Turned also shifts the painted ridges by the pixels used, and raises WheelDrag only when
' Value actually changed. Releasing the button ends the drag and raises WheelStop with the final
' value.
Namespace Global.MyControls

    ''' <summary>
    ''' Carries the Value the knob had when WheelDrag or WheelStop was raised; it is set once in the
    ''' constructor and only read afterwards.
    ''' </summary>
    Public Class KnobEventHandlerArgs
        Inherits EventArgs

        Private _Value As Double

        Public Sub New(ByVal Value As Double)
            _Value = Value
        End Sub

        Public ReadOnly Property Value As Double
            Get
                Return _Value
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Jog wheel seen edge on. Dragging it along WheelAxe turns Value by one Step for every
    ''' PixelSensitivity pixels, inside Min and Max, or round from one end to the other with Loop.
    ''' WheelDrag is raised at each change, WheelStop when the mouse lets go.
    ''' </summary>
    <System.ComponentModel.DefaultEvent("WheelDrag")> Public Class Knob
        Inherits Control

        Public Enum Orientation
            Horizontal
            Vertical
        End Enum

        Public Event WheelDrag(ByVal sender As Object, ByVal e As KnobEventHandlerArgs)
        Public Event WheelStop(ByVal sender As Object, ByVal e As KnobEventHandlerArgs)

        Private _Value As Double = 0
        Private _Min As Double = 0
        Private _Max As Double = 100
        Private _Step As Double = 1
        Private _Loop As Boolean = False
        ''' <summary>
        ''' At least 1 through the setter, because OnMouseMove divides by it.
        ''' </summary>
        Private _PixelSensitivity As Byte = 1
        Private _WheelAxe As Orientation = Orientation.Horizontal

        ''' <summary>
        ''' Drag state: Dragging is set by a left-button press, LastPos is the last axis position
        ''' seen, and Pixels holds movement not yet turned into whole steps.
        ''' </summary>
        Private Dragging As Boolean
        Private LastPos As Integer
        Private Pixels As Integer
        ''' <summary>
        ''' Pixels the wheel face has turned, which places the ridges.
        ''' </summary>
        Private Turn As Integer

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
            Cursor = Cursors.SizeWE
        End Sub

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(100, 16)
            End Get
        End Property

#Region "Properties"
        ''' <summary>
        ''' Kept inside Min and Max, or taken round into them with Loop.
        ''' </summary>
        Public Property Value As Double
            Get
                Return _Value
            End Get
            Set(value As Double)
                ' Every write to _Value in this class passes through Fit, here and in the Min and
                ' Max setters.
                _Value = Fit(value)
                Invalidate()
            End Set
        End Property

        Public Property Min As Double
            Get
                Return _Min
            End Get
            Set(value As Double)
                _Min = value
                ' Refits the current value to the new range; if Min is not below Max, Fit returns
                ' Min.
                _Value = Fit(_Value)
            End Set
        End Property

        Public Property Max As Double
            Get
                Return _Max
            End Get
            Set(value As Double)
                _Max = value
                _Value = Fit(_Value)
            End Set
        End Property

        Public Property [Step] As Double
            Get
                Return _Step
            End Get
            Set(value As Double)
                _Step = value
            End Set
        End Property

        Public Property [Loop] As Boolean
            Get
                Return _Loop
            End Get
            Set(value As Boolean)
                _Loop = value
            End Set
        End Property

        Public Property PixelSensitivity As Byte
            Get
                Return _PixelSensitivity
            End Get
            Set(value As Byte)
                _PixelSensitivity = Math.Max(value, CByte(1))
            End Set
        End Property

        Public Property WheelAxe As Orientation
            Get
                Return _WheelAxe
            End Get
            Set(value As Orientation)
                _WheelAxe = value
                Cursor = If(value = Orientation.Horizontal, Cursors.SizeWE, Cursors.SizeNS)
                Invalidate()
            End Set
        End Property
#End Region

        ''' <summary>
        ''' With Loop a value past one end comes in from the other: 0 to 360 takes 370 to 10.
        ''' Without, it stops at the end.
        ''' </summary>
        Private Function Fit(ByVal v As Double) As Double
            ' An empty or inverted range collapses to Min, which also keeps the Mod below from
            ' dividing by zero.
            If _Max <= _Min Then Return _Min
            If _Loop Then
                Dim range As Double = _Max - _Min
                ' VB's Mod keeps the sign of the dividend, so adding range and taking Mod again
                ' folds negatives in: with 0 to 360, -10 gives (-10 + 360) Mod 360 = 350, and 360
                ' itself comes out as 0.
                v = _Min + ((v - _Min) Mod range + range) Mod range
            Else
                v = Math.Max(_Min, Math.Min(_Max, v))
            End If
            Return v
        End Function

        ''' <summary>
        ''' Turns the wheel by a number of steps, as a drag does, and reports it.
        ''' </summary>
        Private Sub Turned(ByVal steps As Integer)
            Dim old As Double = _Value
            ' Rounding to the step keeps 0.1 steps from drifting into 0.30000000000000004.
            Dim digits As Integer = Math.Max(0, Math.Min(15, CInt(Math.Ceiling(-Math.Log10(_Step))) + 1))
            Value = Math.Round(_Value + steps * _Step, digits)
            ' The ridges move by the pixels consumed even when Fit held Value at an end, so the
            ' wheel still looks as if it turns there.
            Turn += steps * _PixelSensitivity
            Invalidate()
            ' Comparing with the value from before the turn suppresses WheelDrag at a clamped end.
            If _Value <> old Then RaiseEvent WheelDrag(Me, New KnobEventHandlerArgs(_Value))
        End Sub

#Region "Mouse"
        Private Function AxisPos(ByVal e As MouseEventArgs) As Integer
            ' Y is negated so that dragging up on a vertical wheel counts as positive, like
            ' dragging right.
            Return If(_WheelAxe = Orientation.Horizontal, e.X, -e.Y)
        End Function

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button <> MouseButtons.Left Then Return
            Dragging = True
            LastPos = AxisPos(e)
            Pixels = 0
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If Not Dragging Then Return
            Dim p As Integer = AxisPos(e)
            Pixels += p - LastPos
            LastPos = p
            ' Integer division truncates toward zero and the remainder keeps its sign: with
            ' sensitivity 3, a move of +7 gives 2 steps and leaves 1; a further -4 makes -3, one
            ' step back, leaving 0.
            Dim steps As Integer = Pixels \ _PixelSensitivity
            If steps <> 0 Then
                Pixels -= steps * _PixelSensitivity
                Turned(steps)
            End If
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If Not Dragging Then Return
            Dragging = False
            RaiseEvent WheelStop(Me, New KnobEventHandlerArgs(_Value))
        End Sub
#End Region

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            ' Width-1 and Height-1 keep the right and bottom edges inside the client area; tiny
            ' controls return before drawing anything.
            Dim r As New Rectangle(0, 0, Width - 1, Height - 1)
            If r.Width < 2 OrElse r.Height < 2 Then Return
            Dim horizontal As Boolean = _WheelAxe = Orientation.Horizontal
            ' Light in the middle and dark at the ends, like a cylinder.
            Using b As New Drawing2D.LinearGradientBrush(r, SystemColors.ControlDark, SystemColors.ControlDark, If(horizontal, 0.0F, 90.0F))
                Dim blend As New Drawing2D.ColorBlend(3)
                blend.Colors = {SystemColors.ControlDarkDark, If(Enabled, SystemColors.ControlLightLight, SystemColors.ControlLight), SystemColors.ControlDarkDark}
                blend.Positions = {0, 0.5, 1}
                b.InterpolationColors = blend
                g.FillRectangle(b, r)
            End Using
            ' Ridges 8 pixels apart on the face, squeezed towards the ends as on a turning drum.
            Dim length As Single = If(horizontal, r.Width, r.Height)
            Dim half As Single = length / 2
            Using p As New Pen(If(Enabled, SystemColors.ControlDarkDark, SystemColors.ControlDark))
                ' One candidate ridge per degree of a half turn; x = half + half·sin(a) maps -90°
                ' to one end and 90° to the other, so equal angle steps bunch near the ends.
                For a As Integer = -90 To 90 Step 1
                    ' Only angles where a + Turn is a multiple of 8 get a ridge; the double Mod
                    ' keeps the test right for negative Turn, so each unit of Turn shifts every
                    ' ridge by one degree.
                    If ((a + Turn) Mod 8 + 8) Mod 8 <> 0 Then Continue For
                    Dim x As Single = half + half * CSng(Math.Sin(a * Math.PI / 180))
                    If horizontal Then
                        g.DrawLine(p, x, 2, x, r.Height - 2)
                    Else
                        g.DrawLine(p, 2, x, r.Width - 2, x)
                    End If
                Next
            End Using
            ControlPaint.DrawBorder(g, ClientRectangle, SystemColors.ActiveBorder, ButtonBorderStyle.Solid)
        End Sub

        Protected Overrides Sub OnEnabledChanged(e As EventArgs)
            MyBase.OnEnabledChanged(e)
            Invalidate()
        End Sub

    End Class

End Namespace
