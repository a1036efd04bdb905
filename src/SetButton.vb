' A Panel-based push button that paints its own rounded, filled background with a one-pixel
' outline, multi-line text placed by one of nine alignments plus margins, and an optional centered
' image. The mouse handlers change a shared fill color and invalidate, so each hover, press and
' release repaints in a new shade. A left-button release raises Click, while the overridden
' OnClick swallows the base click path. OnPaintBackground draws the shape, border and text before
' OnPaint draws the image, so the image lands on top. GetPath and DrawSingleBorder both take their
' corner radius from adjustedCurve, which keeps the fill and the outline aligned.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

<DefaultEvent("Click")>
Public Class SetButton
    Inherits Panel

    ''' <summary>
    ''' Current background shade. The constructor and the mouse handlers set it, and
    ''' OnPaintBackground uses it only while the control is Enabled.
    ''' </summary>
    Private fillColor As Color

    ''' <summary>
    ''' Requested corner radius in pixels. adjustedCurve clamps it to half the client width and half
    ''' the client height before any drawing uses it.
    ''' </summary>
    Private Curvature As Integer

    Private _TextAlign As ContentAlignment = ContentAlignment.TopLeft
    Public Property TextAlign As ContentAlignment
        Get
            Return _TextAlign
        End Get
        Set(value As ContentAlignment)
            _TextAlign = value
            ' Each layout setter invalidates, so the change appears on the next paint without the
            ' caller forcing a refresh.
            Invalidate()
        End Set
    End Property

    Private _TextMarginHorizontal As Integer = 0
    Public Property TextMarginHorizontal As Integer
        Get
            Return _TextMarginHorizontal
        End Get
        Set(value As Integer)
            _TextMarginHorizontal = value
            Invalidate()
        End Set
    End Property

    Private _TextMarginVertical As Integer = 0
    Public Property TextMarginVertical As Integer
        Get
            Return _TextMarginVertical
        End Get
        Set(value As Integer)
            _TextMarginVertical = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Shows Text in the designer with a multi-line editor. The line breaks it stores are split on
    ''' line feeds when painting.
    ''' </summary>
    <Browsable(True),
     Editor("System.ComponentModel.Design.MultilineStringEditor, System.Design", GetType(System.Drawing.Design.UITypeEditor))>
    Public Overrides Property Text As String
        Get
            Return MyBase.Text
        End Get
        Set
            MyBase.Text = Value
            Invalidate()
        End Set
    End Property

    Private _Image As Image
    Public Property Image As Image
        Get
            Return _Image
        End Get
        Set(value As Image)
            _Image = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Size at which the image is drawn, centered. The setter does not invalidate, so a change
    ''' appears only on the next repaint. An unset Size draws into a zero-size rectangle.
    ''' </summary>
    Public Property ImageSize As Size

    Public Sub New()

        InitializeComponent()

        BorderStyle = BorderStyle.None

        Size = New Size(19, 15)

        fillColor = Color.FromArgb(250, 250, 250)

        Curvature = 3

    End Sub

#Region "Paint"

    Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)

        MyBase.OnPaintBackground(e)

        e.Graphics.SmoothingMode = SmoothingMode.AntiAlias

        Dim Path = GetPath()
        Dim rect = ClientRectangle

        If ClientRectangle.Width = 0 Then rect.Width += 1
        If ClientRectangle.Height = 0 Then rect.Height += 1

        Dim newColor As Color = If(Enabled, fillColor, Color.Gainsboro)

        Using brush As New SolidBrush(newColor)
            e.Graphics.FillPath(brush, Path)
        End Using

        Dim pen = New Pen(SystemColors.WindowText, 1F)

        DrawSingleBorder(e.Graphics, pen)

        pen.Dispose()

        ' String.Split always returns at least one element, so every array below holds one entry
        ' per line, even for empty text.
        Dim tokens() As String = Text.Split(ControlChars.Lf)

        Dim x(tokens.Length - 1) As Integer
        Dim y(tokens.Length - 1) As Integer
        Dim lineheight As Integer = 0

        ' Every line is spaced by the height of the first line, measured with the control width as
        ' the wrap width and then rounded to Integer.
        If tokens.Length <> 0 Then lineheight = e.Graphics.MeasureString(tokens(0), Font, Width).Height

        ' Height of the whole text block, used to center or bottom-align it. For example, Height
        ' 40 and textheight 30 place the first Middle line at y = 5.
        Dim textheight As Integer = e.Graphics.MeasureString(Text, Font, Width).Height
        Dim vertPos As Integer = _TextMarginVertical + ((Height - e.Graphics.MeasureString(Text, Font, Width).Height) / 2)

        Select Case _TextAlign
            Case ContentAlignment.TopLeft
                For i As Integer = 0 To x.Length - 1
                    x(i) = _TextMarginHorizontal
                    y(i) = _TextMarginVertical + (lineheight * i)
                Next

            Case ContentAlignment.TopCenter
                For i As Integer = 0 To x.Length - 1
                    ' Each line is centered on its own width, and the horizontal margin shifts it
                    ' right. For example, Width 100, a line width of 40 and margin 0 give x = 30.
                    x(i) = _TextMarginHorizontal + ((Width - e.Graphics.MeasureString(tokens(i), Font, Width).Width) / 2)
                    y(i) = _TextMarginVertical + (lineheight * i)
                Next

            Case ContentAlignment.TopRight
                For i As Integer = 0 To x.Length - 1
                    ' Right edge minus margin minus line width. For example, Width 100, margin 5
                    ' and a line width of 40 give x = 55.
                    x(i) = Width - _TextMarginHorizontal - e.Graphics.MeasureString(tokens(i), Font, Width).Width
                    y(i) = _TextMarginVertical + (lineheight * i)
                Next

            Case ContentAlignment.MiddleLeft
                For i As Integer = 0 To x.Length - 1
                    x(i) = _TextMarginHorizontal
                    y(i) = (Height - textheight) / 2 + (lineheight * i)
                    ' A nonzero vertical margin shifts the centered block down by that amount, or
                    ' up if the margin is negative.
                    If _TextMarginVertical Then y(i) += _TextMarginVertical
                Next

            Case ContentAlignment.MiddleCenter
                For i As Integer = 0 To x.Length - 1
                    x(i) = _TextMarginHorizontal + ((Width - e.Graphics.MeasureString(tokens(i), Font, Width).Width) / 2)
                    y(i) = (Height - textheight) / 2 + (lineheight * i)
                    If _TextMarginVertical Then y(i) += _TextMarginVertical
                Next

            Case ContentAlignment.MiddleRight
                For i As Integer = 0 To x.Length - 1
                    x(i) = Width - _TextMarginHorizontal - e.Graphics.MeasureString(tokens(i), Font, Width).Width
                    y(i) = (Height - textheight) / 2 + (lineheight * i)
                    If _TextMarginVertical Then y(i) += _TextMarginVertical
                Next

            Case ContentAlignment.BottomLeft
                For i As Integer = 0 To x.Length - 1
                    x(i) = _TextMarginHorizontal
                    y(i) = Height - _TextMarginVertical - textheight + (lineheight * i)
                Next

            Case ContentAlignment.BottomCenter
                For i As Integer = 0 To x.Length - 1
                    x(i) = _TextMarginHorizontal + ((Width - e.Graphics.MeasureString(tokens(i), Font, Width).Width) / 2)
                    y(i) = Height - _TextMarginVertical - textheight + (lineheight * i)
                Next

            Case ContentAlignment.BottomRight
                For i As Integer = 0 To x.Length - 1
                    x(i) = Width - _TextMarginHorizontal - e.Graphics.MeasureString(tokens(i), Font, Width).Width
                    y(i) = Height - _TextMarginVertical - textheight + (lineheight * i)
                Next

        End Select

        Dim fColor As Color
        ' Disabled text is drawn in DimGray, matching the Gainsboro fill used when the control is
        ' disabled.
        If Enabled Then fColor = ForeColor Else fColor = Color.DimGray

        Using textBrush As New SolidBrush(fColor)
            For i As Integer = 0 To x.Length - 1
                e.Graphics.DrawString(tokens(i), Font, textBrush, CType(x(i), Single), CType(y(i), Single))
            Next
        End Using

        Path.Dispose()

    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)

        If _Image IsNot Nothing Then

            ' Centers the image using integer rounding of the halves. For example, Width 50 and an
            ' ImageSize width of 16 give x = 17.
            Dim rect = New Rectangle((Width - _ImageSize.Width) / 2, (Height - _ImageSize.Height) / 2, _ImageSize.Width, _ImageSize.Height)

            e.Graphics.DrawImage(_Image, rect)

        End If

    End Sub

#End Region

#Region "Events"

    Protected Overrides Sub OnMouseEnter(e As EventArgs)
        MyBase.OnMouseEnter(e)

        ' Hover lightens the fill to white. OnMouseLeave restores the resting shade.
        fillColor = Color.White
        Invalidate()
    End Sub

    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        MyBase.OnMouseLeave(e)

        fillColor = Color.FromArgb(250, 250, 250)
        Invalidate()

    End Sub

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)

        ' Only left presses reach the base handler, so MouseDown subscribers never see other
        ' buttons, and only a left press darkens the fill.
        If e.Button = MouseButtons.Left Then

            MyBase.OnMouseDown(e)

            fillColor = Color.FromArgb(230, 230, 230)
            Invalidate()

        End If

    End Sub

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)

        If e.Button = MouseButtons.Left Then

            MyBase.OnMouseUp(e)

            fillColor = Color.FromArgb(250, 250, 250)
            Invalidate()

            ' Click is raised here, after the resting shade is restored, on each left-button
            ' release.
            MyBase.OnClick(e)

        End If

    End Sub

    ''' <summary>
    ''' Left empty so the base click path raises no Click. Click comes only from OnMouseUp.
    ''' </summary>
    Protected Overrides Sub OnClick(e As EventArgs)

    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Builds the closed fill outline, and the caller disposes it. Corner arcs run clockwise from
    ''' the top-right. If anything throws, the path falls back to the full client rectangle.
    ''' </summary>
    Protected Function GetPath() As GraphicsPath

        Dim g As New GraphicsPath

        Try

            Dim c As Integer = 0
            Dim rect = ClientRectangle
            Dim bWidth As Integer = 0

            c = adjustedCurve
            If c = 0 Then
                ' With bWidth at zero, the square-cornered path is one pixel narrower and shorter,
                ' so its right and bottom edges stay inside the client area.
                If bWidth > 0 Then g.AddRectangle(Rectangle.Inflate(rect, 0 - bWidth, 0 - bWidth)) Else g.AddRectangle(New Rectangle(rect.X, rect.Y, rect.Width - 1, rect.Height - 1))

                Return g

            End If

            Dim gWidth As Integer = rect.Width - bWidth
            gWidth -= 1

            Dim gHeight As Integer = rect.Height - 1 - bWidth

            Dim curveSize As Integer = 1
            curveSize = c * 2

            ' For example, a 100x30 client with Curvature 3 gives c = 3, curveSize = 6, gWidth =
            ' 99 and gHeight = 29, so the top-right arc's bounding box sits at (93, 0) with size
            ' 6.
            g.AddArc(gWidth - curveSize, bWidth, curveSize, curveSize, 270, 90)
            g.AddArc(gWidth - curveSize, gHeight - curveSize, curveSize, curveSize, 0, 90)
            g.AddArc(bWidth, gHeight - curveSize, curveSize, curveSize, 90, 90)
            g.AddArc(bWidth, bWidth, curveSize, curveSize, 180, 90)

            g.CloseFigure()

        Catch ex As Exception

            g.AddRectangle(ClientRectangle)

        End Try

        Return g

    End Function

    ''' <summary>
    ''' Clamps Curvature so the arcs never overlap. For example, Curvature 3 on a 19x5 client gives
    ''' 5 / 2 = 2.5, which floors to 2.
    ''' </summary>
    Private ReadOnly Property adjustedCurve() As Integer
        Get

            Dim result As Integer = 0

            If Curvature > (ClientRectangle.Width / 2) Then
                result = DoubleToInt((ClientRectangle.Width / 2))
            Else
                result = Curvature
            End If

            If result > (ClientRectangle.Height / 2) Then
                result = DoubleToInt((ClientRectangle.Height / 2))
            End If

            Return result

        End Get
    End Property

    ''' <summary>
    ''' Floors toward negative infinity by round-tripping through a decimal string. For example, 2.5
    ''' becomes 2 and -2.5 becomes -3.
    ''' </summary>
    Public Shared Function DoubleToInt(value As Double) As Integer
        Return Decimal.ToInt32(Decimal.Floor(Decimal.Parse(value.ToString())))
    End Function

    ''' <summary>
    ''' Draws the outline with the same geometry as GetPath: four corner arcs, then four straight
    ''' edges joining them. If anything throws, it draws the client rectangle instead.
    ''' </summary>
    Protected Sub DrawSingleBorder(gr As Graphics, pen As Pen)

        Try

            Dim rect = ClientRectangle
            Dim bWidth As Integer = 0

            Dim c As Integer = 0

            c = adjustedCurve

            Dim gWidth As Integer = rect.Width - 1 - bWidth
            Dim gHeight As Integer = rect.Height - 1 - bWidth
            Dim curveSize As Integer = 1
            curveSize = c * 2

            gr.DrawArc(pen, gWidth - curveSize, bWidth, curveSize, curveSize, 270, 90)
            gr.DrawArc(pen, gWidth - curveSize, gHeight - curveSize, curveSize, curveSize, 0, 90)
            gr.DrawArc(pen, bWidth, gHeight - curveSize, curveSize, curveSize, 90, 90)
            gr.DrawArc(pen, bWidth, bWidth, curveSize, curveSize, 180, 90)

            Dim gMinus As Integer = c
            Dim bMinus As Integer = c

            ' Each edge runs from c pixels past one corner to c pixels before the next, so the
            ' edges meet the arc ends. The order is left, top, right, bottom.
            gr.DrawLine(pen, bWidth, gMinus, bWidth, gHeight + 1 - bMinus)
            gr.DrawLine(pen, gMinus, bWidth, gWidth + 1 - bMinus, bWidth)

            gr.DrawLine(pen, gWidth, gMinus, gWidth, gHeight + 1 - bMinus)
            gr.DrawLine(pen, gMinus, gHeight, gWidth + 1 - bMinus, gHeight)

        Catch ex As Exception

            gr.DrawRectangle(pen, ClientRectangle)

        End Try
    End Sub

#End Region

End Class
