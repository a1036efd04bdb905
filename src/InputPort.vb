''' <summary>
''' Draws a small circular port in a fixed 10×10 square at the control's top-left, with a line
''' running from the circle's right edge to the control's right edge at the circle's mid-height.
''' Mouse movement, clicks and hover are tracked against that square only, and raise port-specific
''' enter, leave and click events. The connection data, namely the name, the list of connectable
''' inputs and ConnectionFrom (which starts as "None"), is stored but not interpreted here. The
''' control owns a tooltip, shows it beside the port and disposes it with itself.
''' </summary>
Public Class InputPort
    Inherits Control

    Private _PortName As String
    Private _PortColor As Drawing.Color
    Private _LineColor As Drawing.Color = SystemColors.WindowFrame
    ''' <summary>
    ''' This fixed square drives hit testing, tooltip placement, LinkPoint and painting.
    ''' </summary>
    Private PortRect As New Rectangle(0, 0, 10, 10)
    Private _ConnectableInputs As New List(Of String)
    Private _ConnectionFrom As String = "None"
    Private MouseOverPort As Boolean = False
    Private ToolTip As New ToolTip

    Property PortName() As String
        Get
            Return _PortName
        End Get
        Set(ByVal value As String)
            _PortName = value
        End Set
    End Property

    Property PortColor() As Drawing.Color
        Get
            Return _PortColor
        End Get
        Set(ByVal value As Drawing.Color)
            _PortColor = value
            ' Only the port square is repainted. LineColor's setter does not invalidate, so a new
            ' line colour appears only at the next repaint.
            Invalidate(PortRect)
        End Set
    End Property

    Property LineColor() As Drawing.Color
        Get
            Return _LineColor
        End Get
        Set(ByVal value As Drawing.Color)
            _LineColor = value
        End Set
    End Property

    Property ConnectableInputs() As List(Of String)
        Get
            ' Returns the same list instance, so callers that modify it change this port's data.
            Return _ConnectableInputs
        End Get
        Set(ByVal value As List(Of String))
            _ConnectableInputs = value
        End Set
    End Property

    ReadOnly Property LinkPoint() As Point
        Get
            ' The circle's centre at client point (5, 5), converted to screen coordinates, so the
            ' value shifts whenever the form moves.
            Return PointToScreen(New Point(PortRect.Width / 2, PortRect.Height / 2))
        End Get
    End Property

    Property ConnectionFrom() As String
        Get
            Return _ConnectionFrom
        End Get
        Set(ByVal value As String)
            _ConnectionFrom = value
        End Set
    End Property

    Property PortCursor() As Windows.Forms.Cursor
        Get
            ' Maps to the control's own Cursor, which therefore applies over the whole control,
            ' line included.
            Return Cursor
        End Get
        Set(ByVal value As Windows.Forms.Cursor)
            Cursor = value
        End Set
    End Property

    Sub ShowToolTip(ByVal message As String)
        ' Placed at x equal to the port width, just right of the circle, level with its top.
        ToolTip.Show(message, Me, PortRect.Width, 0)
    End Sub
    Sub HideToolTip()
        ToolTip.Hide(Me)
    End Sub

    Event PortMouseEnter(ByVal sender As InputPort)
    Event PortMouseLeave(ByVal sender As InputPort)
    Event PortMouseClick(ByVal sender As InputPort)

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        ' MouseOverPort makes enter and leave fire once per crossing of the square rather than on
        ' every move.
        If PortRect.Contains(e.Location) AndAlso MouseOverPort = False Then
            MouseOverPort = True
            RaiseEvent PortMouseEnter(Me)
        ElseIf Not PortRect.Contains(e.Location) AndAlso MouseOverPort = True Then
            MouseOverPort = False
            RaiseEvent PortMouseLeave(Me)
        End If
    End Sub

    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        MyBase.OnMouseLeave(e)
        MouseOverPort = False
        ' Raised whenever the pointer leaves the control, even if it was never over the port
        ' square.
        RaiseEvent PortMouseLeave(Me)
    End Sub

    Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
        MyBase.OnMouseClick(e)
        If PortRect.Contains(e.Location) Then RaiseEvent PortMouseClick(Me)
    End Sub

    Protected Overrides Sub OnPaint(pe As PaintEventArgs)
        MyBase.OnPaint(pe)
        pe.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        Dim AnnulusPen As New Drawing.Pen(_LineColor)
        ' One pixel is trimmed so the outline stays within the 10-pixel square, spanning 0 to 9.
        Dim AnnulusRect As New Rectangle(PortRect.X, PortRect.Y, PortRect.Width - 1, PortRect.Height - 1)
        Dim FillBrush As Drawing.SolidBrush
        Dim PortY As Integer

        ' A Transparent PortColor draws the outline only, with no fill.
        If _PortColor <> Color.Transparent Then
            FillBrush = New Drawing.SolidBrush(_PortColor)
            pe.Graphics.FillEllipse(FillBrush, AnnulusRect)
            FillBrush.Dispose()
        End If

        pe.Graphics.DrawEllipse(AnnulusPen, AnnulusRect)

        ' With the default square, PortY = 0 + 10 / 2 = 5.
        PortY = PortRect.Y + PortRect.Height / 2
        pe.Graphics.DrawLine(AnnulusPen, PortRect.Right, PortY, Me.Width, PortY)

        AnnulusPen.Dispose()
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
        ' The tooltip is created by this control, so it is released here along with it.
        If disposing Then ToolTip.Dispose()
        MyBase.Dispose(disposing)
    End Sub

End Class
