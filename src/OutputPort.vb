' Draws a connection port: a small circle in the control's top-right corner, with a horizontal
' line from the left edge to the circle. OnResize computes the port rectangle. Mouse-move, click
' and paint all test against or draw that rectangle, so it stays empty until the first resize.
' Clicking inside it raises PortClick with the control itself. LinkPoint gives the circle's centre
' in screen coordinates. PortColored repaints the circle at once, while PortColor and LineColor
' show on the next paint.
Imports System.Drawing

Public Class OutputPort
    Inherits Control

    Private _PortName As String
    Private _PortColor As Color
    Private _LineColor As Color = SystemColors.WindowFrame
    Private _PortColored As Boolean = False
    Private PortRect As Rectangle
    Private _Connected As Boolean

    ''' <summary>
    ''' Lets the cursor change only when the mouse crosses the circle's edge, not on every move.
    ''' </summary>
    Private MouseOverPort As Boolean = False

    Public Overloads Property Enabled As Boolean
        Get
            Return MyBase.Enabled
        End Get
        Set(ByVal value As Boolean)
            MyBase.Enabled = value
        End Set
    End Property

    Public Property PortName As String
        Get
            Return _PortName
        End Get
        Set(ByVal value As String)
            _PortName = value
        End Set
    End Property

    Public Property PortColor As Color
        Get
            Return _PortColor
        End Get
        Set(ByVal value As Color)
            _PortColor = value
        End Set
    End Property

    Public Property LineColor As Color
        Get
            Return _LineColor
        End Get
        Set(ByVal value As Color)
            _LineColor = value
        End Set
    End Property

    Public Property PortColored As Boolean
        Get
            Return _PortColored
        End Get
        Set(value As Boolean)
            _PortColored = value
            ' Only the port area is redrawn, since the flag affects only the circle's fill.
            Me.Invalidate(PortRect)
        End Set
    End Property

    Public ReadOnly Property LinkPoint As Point
        Get
            ' Centre of the port before conversion to screen coordinates, e.g. for a 200-wide
            ' control the rectangle starts at (190,0), so the centre is (195,5).
            Return Me.PointToScreen(PortRect.Location + New Point(PortRect.Width / 2, PortRect.Height / 2))
        End Get
    End Property

    Public Property Connected As Boolean
        Get
            Return _Connected
        End Get
        Set(ByVal value As Boolean)
            _Connected = value
        End Set
    End Property

    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        MyBase.OnResize(e)

        ' Fixed 10x10 square anchored to the right edge, e.g. width 200 gives x 190 to 199 and y 0
        ' to 9.
        PortRect = New Rectangle(Me.Width - 10, 0, 10, 10)
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseMove(e)

        If PortRect.Contains(e.Location) AndAlso Not MouseOverPort Then
            MouseOverPort = True
            Me.Cursor = Cursors.Hand
        ElseIf Not PortRect.Contains(e.Location) AndAlso MouseOverPort Then
            MouseOverPort = False
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        MyBase.OnMouseLeave(e)
        MouseOverPort = False
        Me.Cursor = Cursors.Default
    End Sub

    Public Delegate Sub PortClickEventHandler(ByVal sender As OutputPort)
    Public Event PortClick As PortClickEventHandler
    Protected Overrides Sub OnMouseClick(ByVal e As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseClick(e)

        If PortRect.Contains(e.Location) Then
            RaiseEvent PortClick(Me)
        End If
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)

        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

        Dim LinkLineDotPen As New Pen(_LineColor)
        ' Shrunk by one pixel so the outline's right and bottom edges fall inside the port area.
        Dim PortRectF As New Rectangle(PortRect.X, PortRect.Y, PortRect.Width - 1, PortRect.Height - 1)

        If _PortColored Then
            Dim PortBrush As New SolidBrush(_PortColor)
            e.Graphics.FillEllipse(PortBrush, PortRectF)
            PortBrush.Dispose()
        End If
        e.Graphics.DrawEllipse(LinkLineDotPen, PortRectF)

        ' The line ends at the circle's left side, at its vertical middle (y 5).
        Dim y As Integer = PortRect.Y + PortRect.Height / 2
        e.Graphics.DrawLine(LinkLineDotPen, 0, y, PortRect.X, y)
        LinkLineDotPen.Dispose()
    End Sub

End Class
