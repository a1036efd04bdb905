Imports System.Drawing.Drawing2D

Namespace Ports
'************************************************************************
'----------------------------------- INPUT ------------------------------
'************************************************************************
Public Class Input
    Inherits Port

    'declarations
    Dim lConnectionFrom As Output
    Dim lToolTipMessage As String

    Property ConnectionFrom() As Output
        Set(ByVal value As Output)
            lConnectionFrom = value
            If value IsNot Nothing Then
                ' ForeColor is copied only when an output is linked. Clearing the link keeps the
                ' old colour, but an unconnected arrow is drawn black anyway.
                lConnected = True
                MyBase.ForeColor = value.ForeColor
            Else
                lConnected = False
            End If
        End Set
        Get
            Return lConnectionFrom
        End Get
    End Property
    ReadOnly Property LinkPoint() As Point
        Get
            ' Height / 2 is floating-point division that is then rounded to Integer, so a height
            ' of 21 gives 10.5, which rounds to 10. The point is 2 px left of the control, in
            ' screen coordinates.
            Return MyBase.PointToScreen(New Point(-2, MyBase.Height / 2))
        End Get
    End Property
    Property ToolTipMessage As String
        Get
            Return lToolTipMessage
        End Get
        Set(value As String)
            lToolTipMessage = value
        End Set
    End Property

    Protected Overrides Sub OnMouseEnter(e As System.EventArgs)
        MyBase.OnMouseEnter(e)

        'cancel these operations if ReadOnly
        If _ReadOnly Then Exit Sub

        Dim preventToolTip As Boolean = False
        ' preventToolTip is passed ByRef, so a handler can set it to stop both the tooltip and the
        ' hand cursor.
        RaiseEvent LinkArrowMouseEnter(Me, preventToolTip)
        If preventToolTip Then Exit Sub

        MyBase.Cursor = Cursors.Hand
        ' The tooltip appears 5 px right of and 23 px above the control and lasts 1000 ms.
        tTip.Show(lToolTipMessage, Me, 5, -23, 1000)
    End Sub
    Protected Overrides Sub OnMouseLeave(e As System.EventArgs)
        MyBase.OnMouseLeave(e)

        ' This runs even when ReadOnly, so a tooltip or cursor left from before is always cleared
        ' and listeners always get the leave event.
        tTip.Hide(Me)
        MyBase.Cursor = Cursors.Default

        RaiseEvent LinkArrowMouseLeave(Me)
    End Sub
    Protected Overrides Sub OnMouseClick(e As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseClick(e)

        'cancel these operations if ReadOnly
        If _ReadOnly Then Exit Sub

        tTip.Hide(Me)
        MyBase.Cursor = Cursors.Default
        RaiseEvent LinkArrowMouseClick(Me)
    End Sub
    Protected Overrides Sub OnPaintBackground(e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)

        ' A background image replaces all custom drawing, including the port name and the pin
        ' badge.
        If MyBase.BackgroundImage IsNot Nothing Then Exit Sub

        e.Graphics.SmoothingMode = SmoothingMode.AntiAlias

        ' the background is drawn in a disabled color if the control is disabled.
        Dim foreColorToUse As Color
        If MyBase.Enabled Then
            foreColorToUse = MyBase.ForeColor
        Else
            ' Disabled drawing uses alpha 50 for shapes, while the text uses alpha 128.
            foreColorToUse = Color.FromArgb(50, MyBase.ForeColor.R, MyBase.ForeColor.G, MyBase.ForeColor.B)
        End If

        ' PAINT THE BACKGROUND
        Using bBrush As SolidBrush = New SolidBrush(Me.BackColor1)
            e.Graphics.FillRectangle(bBrush, MyBase.ClientRectangle)
        End Using

        ' Draw Simple Border
        Dim drawPen As Pen = New Pen(Me.BorderColor, 1.0!)
        ' Only the top, right and bottom edges are drawn. The left side, where the arrow sits,
        ' stays open.
        e.Graphics.DrawLine(drawPen, 0, 0, MyBase.ClientRectangle.Width - 1, 0)
        e.Graphics.DrawLine(drawPen, MyBase.ClientRectangle.Width - 1, 0, MyBase.ClientRectangle.Width - 1, MyBase.ClientRectangle.Height - 1)
        e.Graphics.DrawLine(drawPen, MyBase.ClientRectangle.Width - 1, MyBase.ClientRectangle.Height - 1, 0, MyBase.ClientRectangle.Height - 1)

        ' GET THE BOUNDING RECTANGLE IN CLIENT COORDINATES
        ' the text rectangle is the client rectangle inflated
        ' by the width of the arrow.
        Dim textRect As Rectangle = MyBase.ClientRectangle

        ' CALCULATE THE ARROW PATH
        Dim arrow As GraphicsPath = New GraphicsPath()
        ' This is a triangle pointing right. With a height of 20 its points are (0,3), (7,9) and
        ' (0,16).
        arrow.AddPolygon(New Point() {New Point(0, 3), New Point(7, CInt(textRect.Height / 2 - 1)), New Point(0, textRect.Height - 4)})

        ' GET THE ARROW RECT
        Dim arrowRect As RectangleF = arrow.GetBounds()
        ' The gradient box is moved 2 px up and left so that the white start sits just outside the
        ' arrow's corner.
        arrowRect.Offset(-2.0!, -2.0!)

        ' PICK THE COLOUR FOR THE ARROW OUTLINE
        Dim colorToUse As Color
        If (Me.Connected) Then
            colorToUse = foreColorToUse
        Else
            colorToUse = Color.Black
        End If
        ' OR ITS DISABLED EQUIVALENT
        If (Not MyBase.Enabled) Then
            colorToUse = Color.FromArgb(50, colorToUse.R, colorToUse.G, colorToUse.B)
        End If

        ' create the gradient
        Dim SolidBrushColor As LinearGradientBrush = New LinearGradientBrush(arrowRect, Color.White, colorToUse, LinearGradientMode.ForwardDiagonal)

        ' draw the arrow background
        e.Graphics.FillPath(SolidBrushColor, arrow)
        SolidBrushColor.Dispose()

        ' draw the arrow outline
        drawPen.Dispose()
        drawPen = New Pen(Brushes.DimGray, 1.0!)
        e.Graphics.DrawPath(drawPen, arrow)

        ' LEAVE ROOM FOR THE ARROW
        Dim arrowWidth As Integer = CInt(arrow.GetBounds().Size.Width)
        ' Inflating by -arrowWidth shrinks the width by twice the arrow width, and the next line
        ' moves X to the arrow's edge. With an arrow 7 wide and a control 100 wide, the text spans
        ' x 7 to 93, so centring stays symmetric.
        textRect = Rectangle.Inflate(textRect, -arrowWidth, 0)
        ' QUAD-SHIFT THE TEXT
        textRect.X = arrowWidth

        ' SET UP THE STRING FORMATTING
        Dim sf As StringFormat = New StringFormat()
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center

        ' CREATE THE TEXT BRUSH
        ' this is a bit tricky because we might want to keep 
        ' the foreclor constant
        Dim foreColor2 As Color = SystemColors.WindowText
        Dim textBrush As SolidBrush
        If (MyBase.Enabled) Then
            textBrush = New SolidBrush(foreColor2)
        Else
            textBrush = New SolidBrush(Color.FromArgb(128, foreColor2.R, foreColor2.G, foreColor2.B))
        End If

        'draw the port name
        If (Properties IsNot Nothing) Then
            e.Graphics.DrawString(Properties.Name, MyBase.Font, textBrush, textRect, sf)

            'Draw the clock/dt
            Dim clkDt As String = ""
            If Properties.ClockPin <> "" Then clkDt &= "CK+"
            ' One data pin shows as "DT" and any other count is prefixed, so a clock pin with
            ' three data pins gives "CK+3DT" and no data pins gives "0DT".
            If Properties.DataPins.Count = 1 Then clkDt &= "DT" Else clkDt &= Properties.DataPins.Count & "DT"

            Dim drawFont As Font = New Font("Arial", 6)
            Dim drawSize As SizeF = e.Graphics.MeasureString(clkDt, drawFont)
            Dim path1 As GraphicsPath = New GraphicsPath

            Dim curveDiam As Integer = 1

            ' With curveDiam = 1, Ceiling(0.5) = 1. The badge therefore runs from Width - 5 - text
            ' width to Width - 4, starting 2 px from the top, and its size follows the measured
            ' clkDt text.
            path1.AddArc(Width - CInt(Math.Ceiling(curveDiam / 2)) - drawSize.Width - 4.0!, CSng(CInt(Math.Ceiling(curveDiam / 2)) + 1), CSng(curveDiam), CSng(curveDiam), 180.0!, 90.0!)
            path1.AddArc(Width - CInt(Math.Ceiling(curveDiam / 2)) - curveDiam - 2, CInt(Math.Ceiling(curveDiam / 2)) + 1, curveDiam, curveDiam, 270, 90)
            path1.AddArc(Width - CInt(Math.Ceiling(curveDiam / 2)) - curveDiam - 2, CInt(Math.Ceiling((curveDiam / 2) + drawSize.Height - curveDiam - 2)) + 2, curveDiam, curveDiam, 0, 90)
            path1.AddArc(Width - CInt(Math.Ceiling(curveDiam / 2)) - drawSize.Width - 4.0!, CSng(CInt(Math.Ceiling((curveDiam / 2) + drawSize.Height - curveDiam - 2)) + 2), CSng(curveDiam), CSng(curveDiam), 90.0!, 90.0!)
            path1.CloseFigure()

            'fill it
            Dim fillBrush As SolidBrush
            If (MyBase.Enabled) Then
                fillBrush = New SolidBrush(Color.Yellow)
            Else
                fillBrush = New SolidBrush(Color.FromArgb(50, Color.Yellow.R, Color.Yellow.G, Color.Yellow.B))
            End If

            e.Graphics.FillPath(fillBrush, path1)
            fillBrush.Dispose()

            'outline it
            drawPen.Dispose()
            drawPen = New Pen(Brushes.Black, 1.0!)
            e.Graphics.DrawPath(drawPen, path1)

            ' The text starts 2 px inside the badge's left edge, using the same 2 px top as the
            ' badge.
            e.Graphics.DrawString(clkDt, drawFont, Brushes.Black, CSng(Width - (Math.Ceiling(curveDiam / 2)) - drawSize.Width - 2), CSng(Math.Ceiling(curveDiam / 2) + 1))

            path1.Dispose()
            drawFont.Dispose()
        End If

        drawPen.Dispose()
        arrow.Dispose()
        sf.Dispose()
        textBrush.Dispose()
    End Sub

    ' Get the gradient rectangle as a curved rectangle
    Protected Function GetGradientPath(ByVal gradientPointPercentage As Integer) As GraphicsPath
        ' Create vertical rounded rectangle GraphicsPath
        Dim gp As GraphicsPath = New GraphicsPath()

        ' Get this size to full height
        Dim rectOuter As Rectangle = MyBase.ClientRectangle
        Dim cv As Integer = adjustedCurve

        ' Get the coordinates to the corners
        Dim x1 As Integer = rectOuter.Width - 1
        Dim y1 As Integer = rectOuter.Height - 1

        ' Get the curve values doubled
        Dim cv2 As Integer = cv * 2

        ' Add the points and continue clockwise
        ' Top Right
        gp.AddArc(x1 - cv2, 0, cv2, cv2, 270, 90)

        ' Bottom Right
        gp.AddArc(x1 - cv2, y1 - cv2, cv2, cv2, 0, 90)

        ' The split point is Width * (100 - percentage) / 100 - 1, so a width of 200 at 25 percent
        ' splits at x = 149. This path covers the right-hand part from the split point, and
        ' GetSolidPath covers the left-hand part, so both must use the same formula to meet.
        gp.AddArc(CInt((rectOuter.Width * (100 - gradientPointPercentage)) / 100) - 1, y1 - 1, 1, 1, 90, 90)
        gp.AddArc(CInt((rectOuter.Width * (100 - gradientPointPercentage)) / 100) - 1, 0, 1, 1, 180, 90)

        gp.CloseFigure()

        Return gp
    End Function

    Protected Function GetSolidPath(ByVal gradientPointPercentage As Integer) As GraphicsPath
        ' Create vertical rounded rectangle GraphicsPath
        Dim gp As GraphicsPath = New GraphicsPath()

        ' Get this size to full height
        Dim rectOuter As Rectangle = MyBase.ClientRectangle
        Dim cv As Integer = adjustedCurve

        ' Get the coordinates to the corners
        Dim x1 As Integer = rectOuter.Width - 1
        Dim y1 As Integer = rectOuter.Height - 1

        ' Add the points and continue clockwise
        gp.AddArc(CInt((rectOuter.Width * (100 - gradientPointPercentage)) / 100) - 1, 0, 1, 1, 270, 90)
        ' This uses the same split formula as GetGradientPath. Changing one without the other
        ' leaves a gap or an overlap between the two paths.
        gp.AddArc(CInt((rectOuter.Width * (100 - gradientPointPercentage)) / 100) - 1, y1 - 1, 1, 1, 0, 90)

        ' Bottom Left
        gp.AddArc(-1, y1 - 1, 1, 1, 90, 90)

        ' Top Left
        gp.AddArc(-1, 0, 1, 1, 180, 90)

        gp.CloseFigure()

        Return gp
    End Function

    ' Get the drawing path for the border of the control
    Protected Function GetBorderPath() As GraphicsPath
        ' Create vertical rounded rectangle GraphicsPath
        Dim gp As GraphicsPath = New GraphicsPath()

        ' Get the orignal rect we can work with
        Dim rectOuter As Rectangle = MyBase.ClientRectangle

        ' Get the coordinates to the corners
        Dim x1 As Integer = rectOuter.Width - 1
        Dim y1 As Integer = rectOuter.Height - 1

        ' Add the points and continue clockwise
        gp.AddLine(0, 0, x1, 0)
        gp.AddLine(x1, 0, x1, y1)
        gp.AddLine(x1, y1, 0, y1)
        gp.CloseFigure()

        Return gp
    End Function

    Public Event LinkArrowMouseEnter(ByVal sender As Input, ByRef preventToolTip As Boolean)
    Public Event LinkArrowMouseLeave(ByVal sender As Input)
    Public Event LinkArrowMouseClick(ByVal sender As Input)

End Class
'************************************************************************
'------------------------------- INPUT COLLECTION -----------------------
'************************************************************************
Public Class InputCollection
    Inherits CollectionBase


    Default ReadOnly Property Item(ByVal index As Integer) As Input
        Get
            Return CType(InnerList.Item(index), Input)
        End Get
    End Property
    ReadOnly Property Count() As Integer
        Get
            Return InnerList.Count
        End Get
    End Property

    Sub Add(ByVal item As Input)
        ' InnerList accepts Nothing and duplicates, and it skips CollectionBase's OnInsert and
        ' OnValidate hooks.
        InnerList.Add(item)
        RaiseEvent InputAdded()
    End Sub
    Sub Remove(ByVal item As Input)
        InnerList.Remove(item)
        ' This is raised even if the item was not in the list. The events carry no arguments, so
        ' listeners must re-read the list.
        RaiseEvent InputRemoved()
    End Sub
    Sub Clear()
        InnerList.Clear()
        ' This raises the event once no matter how many items were removed, even when the list was
        ' already empty.
        RaiseEvent InputRemoved()
    End Sub

    Event InputAdded()
    Event InputRemoved()
End Class
End Namespace
