' Output port tile: a Port panel that starts a connection when clicked, keeps its connected inputs
' in an InputCollection, and paints its own name, arrow and pin badge. A click sets Connecting and
' raises BeginConnection. When an input is added to ConnectedTo, the handler marks the port
' connected, clears Connecting and repaints. Removing the last input clears Connected.
' EscapeConnecting cancels a pending connection, and LinkPoint gives the screen point where links
' to this port attach.
Imports MiveTro.Ports.InputCollection

Namespace Ports


Public Class Output
    Inherits Port

#Region "Member Declarations"
    'Other Declarations
    Private WithEvents lConnectedTo As New InputCollection
    ''' <summary>
    ''' True from a click until an input is added or EscapeConnecting runs; while set, the hover
    ''' hint is not shown.
    ''' </summary>
    Private lConnecting As Boolean
#End Region

#Region "Events"
    ''' <summary>
    ''' Raised with this output as sender after a click on a port that is not read-only.
    ''' </summary>
    Public Event BeginConnection(ByVal sender As Output)

#End Region

#Region "Constructor"
    Public Sub New()
    End Sub

#End Region

#Region "Control Event Handlers"

    'Releases any Output to connect to (called by ParentSlot.ReleaseOutputPorts sub)
    Public Sub EscapeConnecting()

        'Release if not connected (to OutPort only)...
        lConnecting = False
        ' Only a bidirectional port with no connections does this: the first Input in the parent
        ' slot with the same Name is made visible again, and the loop stops there.
        If Me.Properties.Type = PortDef.PortType.Bidirectional AndAlso lConnectedTo.Count = 0 Then
            ' ParentSlot is an untyped ancestor four Parent levels up, so it is cast to Slot here.
            Dim crntParentSlot As Slot = CType(Me.ParentSlot, Slot)
            For Each I As Input In crntParentSlot.Inputs
                If I.Properties.Name = Me.Properties.Name Then
                    I.Visible = True
                    Exit Sub
                End If
            Next
        End If

    End Sub

    Protected Overrides Sub OnMouseEnter(ByVal e As System.EventArgs)

        MyBase.OnMouseEnter(e)
        ' No hover hint while read-only or while a connection is already pending.
        If _ReadOnly OrElse lConnecting = True Then Exit Sub

        Cursor = Cursors.Hand
        ' The hint is placed relative to this control, 160 pixels left of the right edge and 23
        ' pixels above the top, and shown for 1000 ms.
        tTip.Show("Click to begin connection.", Me, Me.Width - 160, -23, 1000)

    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As System.EventArgs)

        MyBase.OnMouseLeave(e)
        tTip.Hide(Me)
        Cursor = Cursors.Default

    End Sub

    Protected Overrides Sub OnMouseClick(ByVal e As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseClick(e)

        ' A read-only port ignores clicks completely: no state change and no event.
        If _ReadOnly Then Exit Sub

        tTip.Hide(Me)

        Cursor = Cursors.Default

        ' Connecting is set before the event is raised, so handlers already see it as True.
        lConnecting = True
        RaiseEvent BeginConnection(Me)

    End Sub


    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)

        ' When a BackgroundImage is set, only the base painting is done.
        If Me.BackgroundImage IsNot Nothing Then Exit Sub

        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

        'Get the Enabled/Disabled state ARGB
        Dim bareColor As Color
        If Enabled = True Then
            bareColor = Me.ForeColor
        Else 'Convert to 20% transparency version for Disabled state appearance
            ' Alpha 50 out of 255 with the same RGB values gives the faded look used for the
            ' disabled state.
            bareColor = Color.FromArgb(50, Me.ForeColor.R, Me.ForeColor.G, Me.ForeColor.B)
        End If


        'Back fill
        Using br As New SolidBrush(BackColor2)
            e.Graphics.FillRectangle(br, ClientRectangle)
        End Using

        'The Main DrawPath
        Dim pen As New Pen(BorderColor, 1)
        'Left and Top
        e.Graphics.DrawLine(pen, Me.ClientRectangle.Width - 1, 0, 0, 0)
        ' Together with the top line, this draws the left and bottom edges. The right edge is left
        ' open, where the arrow sits.
        e.Graphics.DrawLine(pen, 0, 0, 0, Me.ClientRectangle.Height - 1)
        e.Graphics.DrawLine(pen, 0, Me.ClientRectangle.Height - 1, Me.ClientRectangle.Width - 1, Me.ClientRectangle.Height - 1)

        'Measure the output bracket from the Right-most corner
        Dim rect As Rectangle = ClientRectangle

        'Output rightside bracket
        Dim tabPath As New Drawing2D.GraphicsPath
        ' Triangle pointing right. On the default 120x18 tile its points are (112,3), (119,8) and
        ' (112,14), so it is 7 pixels wide.
        tabPath.AddPolygon(New Point() {New Point(rect.Width - 8, 3), New Point(rect.Width - 1, rect.Height / 2 - 1), New Point(rect.Width - 8, rect.Height - 4)})
        Dim tabBnds As RectangleF = tabPath.GetBounds()
        ' Moving the bounds up and left by 2 puts the white start of the gradient just outside the
        ' triangle's top-left corner.
        tabBnds.Offset(-2, -2)

        'Make the Arrow point the fore color if Connected, otherwise BLACK
        Dim arrowColor As Color
        ' The arrow takes ForeColor only while connected, so a glance shows whether the port is
        ' linked.
        If Connected = True Then
            arrowColor = bareColor
        Else
            arrowColor = Color.Black
        End If
        'Bracket Arrows: Enabled/Disabled state ARGB
        If Enabled = False Then 'Convert to 20% transparency version for Disabled state appearance
            arrowColor = Color.FromArgb(50, arrowColor.R, arrowColor.G, arrowColor.B)
        End If

        Dim tabBrush As New Drawing2D.LinearGradientBrush(tabBnds, Color.White, arrowColor, Drawing2D.LinearGradientMode.ForwardDiagonal)
        e.Graphics.FillPath(tabBrush, tabPath)
        tabBrush.Dispose()

        'Draw the Tab
        pen.Dispose()
        pen = New Pen(Brushes.DimGray, 1)
        e.Graphics.DrawPath(pen, tabPath)

        'Draw the ForeColor Name
        rect = Rectangle.Inflate(rect, CInt(-tabPath.GetBounds().Size.Width + Me.Curvature), 0)
        rect.X = Me.Curvature
        Dim format As New StringFormat
        format.Alignment = StringAlignment.Center
        format.LineAlignment = StringAlignment.Center

        'Set the Enabled/Disabled state ARGB fore color for this Control & its Children
        Dim lblFColor As Color = SystemColors.WindowText
        Dim fontBrush As SolidBrush
        If Me.Enabled = True Then
            fontBrush = New SolidBrush(lblFColor)
        Else 'Convert to 50% transparency version for Disabled state appearance
            ' Alpha 128 is about half opacity for the disabled label.
            fontBrush = New SolidBrush(Color.FromArgb(128, lblFColor.R, lblFColor.G, lblFColor.B))
        End If

        ' The name and pin badge are drawn only when Properties is set.
        If Me.Properties IsNot Nothing Then
            e.Graphics.DrawString(Me.Properties.Name, Me.Font, fontBrush, rect, format)

            ' Badge text: "CK+" when a clock pin name is present, then "DT" for exactly one data
            ' pin, or else the count in front. For example, a clock and 3 pins give "CK+3DT", and
            ' no clock with 0 pins gives "0DT".
            Dim sClock As String = ""
            If Not String.IsNullOrEmpty(Me.Properties.ClockPin) Then sClock &= "CK+"
            If Me.Properties.DataPins.Count = 1 Then
                sClock &= "DT"
            Else
                sClock &= Me.Properties.DataPins.Count & "DT"
            End If
            Dim clockFont As New Font("Arial", 6)
            Dim stringSize As SizeF = e.Graphics.MeasureString(sClock, clockFont)
            Dim clockRoundedRectanglePath As New Drawing2D.GraphicsPath
            ' Four 1-pixel arcs trace a rounded box around the measured badge text.
            ' Math.Ceiling(0.5) gives 1, while CInt(0.5) rounds to even and gives 0, so the box's
            ' top-left is at (2,2).
            Dim clockRoundSize As Integer = 1
            clockRoundedRectanglePath.AddArc(CInt(Math.Ceiling(clockRoundSize / 2)) + 1, CInt(clockRoundSize / 2) + 2, clockRoundSize, clockRoundSize, 180, 90)
            clockRoundedRectanglePath.AddArc(CInt(Math.Ceiling(clockRoundSize / 2)) + stringSize.Width - clockRoundSize + 2, CInt(clockRoundSize / 2) + 2, clockRoundSize, clockRoundSize, 270, 90)
            clockRoundedRectanglePath.AddArc(CInt(Math.Ceiling(clockRoundSize / 2)) + stringSize.Width - clockRoundSize + 2, CInt(Math.Ceiling(clockRoundSize / 2 + stringSize.Height - clockRoundSize - 2)) + 2, clockRoundSize, clockRoundSize, 0, 90)
            clockRoundedRectanglePath.AddArc(CInt(Math.Ceiling(clockRoundSize / 2)) + 1, CInt(Math.Ceiling(clockRoundSize / 2 + stringSize.Height - clockRoundSize - 2)) + 2, clockRoundSize, clockRoundSize, 90, 90)
            clockRoundedRectanglePath.CloseFigure()
            Dim clockBrush As SolidBrush
            If Me.Enabled = True Then
                clockBrush = New SolidBrush(Color.Yellow)
            Else 'Convert to 20% transparency version for Disabled state appearance
                clockBrush = New SolidBrush(Color.FromArgb(50, Color.Yellow.R, Color.Yellow.G, Color.Yellow.B))
            End If
            e.Graphics.FillPath(clockBrush, clockRoundedRectanglePath)
            clockBrush.Dispose()
            pen.Dispose()
            pen = New Pen(Brushes.DimGray, 1)
            e.Graphics.DrawPath(pen, clockRoundedRectanglePath)
            ' The text origin works out to (4,2), just inside the box's top-left corner.
            e.Graphics.DrawString(sClock, clockFont, Brushes.Black, Math.Ceiling(clockRoundSize / 2) + 3, Math.Ceiling(clockRoundSize / 2) + 1)
            clockRoundedRectanglePath.Dispose()
            clockFont.Dispose()
        End If

        'Free Unmanaged Resources
        pen.Dispose()
        tabPath.Dispose()
        fontBrush.Dispose()
        format.Dispose()

    End Sub

    ''' <summary>
    ''' Builds a region from the left edge, with corners rounded by arcs of diameter 2 ×
    ''' adjustedCurve, to a straight vertical edge at the given percentage of the width. For
    ''' example, 50% of 120 puts that edge at x = 60.
    ''' </summary>
    Protected Function GetGradientPath(ByVal gradientPointPercentage As Integer) As Drawing2D.GraphicsPath
        Dim path As New Drawing2D.GraphicsPath

        Dim rect As Rectangle = Me.ClientRectangle
        Dim curve As Integer = adjustedCurve
        Dim w As Integer = rect.Width - 1
        Dim h As Integer = rect.Height - 1
        Dim c As Integer = curve * 2

        path.AddArc(CInt(rect.Width * gradientPointPercentage / 100), 0, 1, 1, 270, 90)
        path.AddArc(CInt(rect.Width * gradientPointPercentage / 100), h - 1, 1, 1, 0, 90)

        path.AddArc(0, h - c, c, c, 90, 90)
        path.AddArc(0, 0, c, c, 180, 90)
        path.CloseFigure()

        Return path
    End Function

    ''' <summary>
    ''' The complement of GetGradientPath: a region from the percentage point to the right edge,
    ''' with 1-pixel arcs so its corners are effectively square.
    ''' </summary>
    Protected Function GetSolidPath(ByVal gradientPointPercentage As Integer) As Drawing2D.GraphicsPath
        Dim path As New Drawing2D.GraphicsPath

        Dim rect As Rectangle = Me.ClientRectangle
        Dim curve As Integer = adjustedCurve
        Dim w As Integer = rect.Width - 1
        Dim h As Integer = rect.Height - 1

        path.AddArc(rect.Width, 0, 1, 1, 270, 90)
        path.AddArc(rect.Width, h - 1, 1, 1, 0, 90)

        path.AddArc(CInt(rect.Width * gradientPointPercentage / 100) - 1, h - 1, 1, 1, 90, 90)
        path.AddArc(CInt(rect.Width * gradientPointPercentage / 100) - 1, 0, 1, 1, 180, 90)

        path.CloseFigure()

        Return path
    End Function

    ''' <summary>
    ''' Outline of the whole tile, rounded by adjustedCurve on the left side and square on the right
    ''' side.
    ''' </summary>
    Protected Function GetBorderPath() As Drawing2D.GraphicsPath
        Dim path As New Drawing2D.GraphicsPath

        Dim rect As Rectangle = Me.ClientRectangle
        Dim curve As Integer = adjustedCurve
        Dim w As Integer = rect.Width - 1
        Dim h As Integer = rect.Height - 1
        Dim c As Integer = curve * 2

        path.AddArc(w, 0, 1, 1, 270, 90)
        path.AddArc(w, h - 1, 1, 1, 0, 90)
        path.AddArc(0, h - c, c, c, 90, 90)
        path.AddArc(0, 0, c, c, 180, 90)
        path.CloseFigure()

        Return path
    End Function

#End Region

#Region "Private Event Handlers"
    ''' <summary>
    ''' Each added input marks the port connected and ends any pending connection, then repaints so
    ''' the arrow changes color.
    ''' </summary>
    Private Sub lConncetdTo_InputAdded() Handles lConnectedTo.InputAdded

        lConnected = True
        lConnecting = False
        Me.Invalidate()
    End Sub

    Private Sub lConnectedTo_InputRemoved() Handles lConnectedTo.InputRemoved

        ' Connected clears only when the last input goes, and the tile is then repainted.
        If lConnectedTo.Count = 0 Then
            lConnected = False
            Me.Invalidate()
        End If

    End Sub
#End Region

#Region "Property Accessors"
    ''' <summary>
    ''' Writable from outside, so code that holds this output can also end a pending connection.
    ''' </summary>
    Public Property Connecting() As Boolean
        Get
            Return lConnecting
        End Get
        Set(ByVal value As Boolean)
            lConnecting = value
        End Set
    End Property

    Public ReadOnly Property ConnectedTo() As InputCollection
        Get
            Return lConnectedTo
        End Get
    End Property

    Public ReadOnly Property LinkPoint() As Point
        Get
            ' One pixel right of the right edge and vertically centered. On a 120x18 tile this is
            ' client point (121,9), converted to screen coordinates.
            Return PointToScreen(New Point(Me.Width + 1, Me.Height / 2))
        End Get
    End Property

#End Region

End Class

End Namespace
