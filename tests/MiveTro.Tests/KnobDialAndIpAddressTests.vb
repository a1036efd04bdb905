' Drives the knob, the circle dial and the IP address box as a user would, through their own mouse
' handlers or properties. Two small subclasses give the tests access to the protected mouse
' methods. Each drag is a press at the start, one move to the end and a release there, and the
' tests check the value the control keeps afterwards.
Imports System.Drawing
Imports System.Windows.Forms
Imports MyControls

Public Class KnobDialAndIpAddressTests

    ''' <summary>
    ''' Exposes the mouse to drive a drag as the user does.
    ''' </summary>
    Private Class DragKnob
        Inherits Knob
        ''' <summary>
        ''' Raises press, move and release in that order, because the drag distance is measured
        ''' between the press and the move.
        ''' </summary>
        Public Sub Drag(ByVal fromX As Integer, ByVal toX As Integer)
            OnMouseDown(New MouseEventArgs(MouseButtons.Left, 1, fromX, 5, 0))
            OnMouseMove(New MouseEventArgs(MouseButtons.Left, 0, toX, 5, 0))
            OnMouseUp(New MouseEventArgs(MouseButtons.Left, 1, toX, 5, 0))
        End Sub
    End Class

    Private Class DragDial
        Inherits CircleControl
        Public Sub Drag(ByVal fromP As Point, ByVal toP As Point)
            OnMouseDown(New MouseEventArgs(MouseButtons.Left, 1, fromP.X, fromP.Y, 0))
            OnMouseMove(New MouseEventArgs(MouseButtons.Left, 0, toP.X, toP.Y, 0))
            OnMouseUp(New MouseEventArgs(MouseButtons.Left, 1, toP.X, toP.Y, 0))
        End Sub
    End Class

    <Fact>
    Public Sub KnobDragStepsPerPixelSensitivityAndReportsDragThenStop()
        ' The range is -180 to 180 in steps of 0.1.
        Dim k As New DragKnob With {.Min = -180, .Max = 180, .Step = 0.1, .PixelSensitivity = 3}
        Dim events As New List(Of String)
        AddHandler k.WheelDrag, Sub(s, e) events.Add("drag " & e.Value)
        AddHandler k.WheelStop, Sub(s, e) events.Add("stop " & e.Value)
        k.Drag(10, 40)
        ' 30 pixels at 3 pixels a step are 10 steps of 0.1.
        Assert.Equal(1.0, k.Value)
        ' Exactly one drag event and then one stop event, both carrying the final value.
        Assert.Equal({"drag 1", "stop 1"}, events.ToArray)
    End Sub

    <Fact>
    Public Sub KnobStopsAtItsEndsWithoutLoop()
        Dim k As New DragKnob With {.Min = -90, .Max = 90, .Step = 1, .PixelSensitivity = 1}
        k.Value = 85
        ' 85 plus 20 steps of 1 would be 105, which is held at the maximum of 90.
        k.Drag(0, 20)
        Assert.Equal(90.0, k.Value)
        ' Setting a value directly is clamped too: -200 becomes -90.
        k.Value = -200
        Assert.Equal(-90.0, k.Value)
    End Sub

    <Fact>
    Public Sub KnobWithLoopComesRoundFromTheOtherEnd()
        Dim k As New DragKnob With {.Max = 360, .Min = 0, .Step = 1, .PixelSensitivity = 1, .Loop = True}
        k.Value = 350
        ' With Loop, 350 plus 20 is 370, which wraps to 10 over the 0 to 360 range.
        k.Drag(0, 20)
        Assert.Equal(10.0, k.Value)
        ' -30 wraps the same way, -30 plus 360 giving 330.
        k.Value = -30
        Assert.Equal(330.0, k.Value)
    End Sub

    <Fact>
    Public Sub DialDragStopsAtItsAngleLimits()
        Dim d As New DragDial With {.Size = New Size(100, 100), .CircleMode = CircleControl.ReferenceMode.Absolute, .AngleMin = -90, .AngleMax = 90, .AngleWraps = False}
        Dim s As New CircleControl.MarkerSet
        ' A handle square at half the radius along the set's angle.
        s.Add(Color.Gray, Color.Black, 1, {New PointF(0.4, -0.1), New PointF(0.6, -0.1), New PointF(0.6, 0.1), New PointF(0.4, 0.1)}, 0, MouseButtons.Left, True)
        d.MarkerSets.Add(s)
        ' At angle 0 the handle lies right of the centre; the mouse goes to the lower left, 225 degrees.
        d.Drag(New Point(75, 50), New Point(20, 80))
        ' 225 degrees lies outside -90 to 90, and without wrapping the angle stops at -90.
        Assert.Equal(-90.0F, d.PrimaryMarkerSet.Angle)
        d.Drag(New Point(50, 75), New Point(90, 49))
        Assert.InRange(d.PrimaryMarkerSet.Angle, 0.0F, 2.0F)
    End Sub

    <Fact>
    Public Sub IpAddressVerifyAcceptsOnlyFourOctetsUpTo255()
        Dim t As New IpAddressTextBox
        ' Verify is called with False for each text.
        For Each good In {"127.0.0.1", "10.0.0.255", "0.0.0.0"}
            t.Text = good
            Assert.True(t.Verify(False), good)
        Next
        ' These are rejected: a 256 octet, three or five octets, letters, a leading space and an
        ' empty text.
        For Each bad In {"127.0.0.256", "127.0.0", "127.0.0.1.5", "a.b.c.d", " 127.0.0.1", ""}
            t.Text = bad
            Assert.False(t.Verify(False), bad)
        Next
    End Sub

End Class
