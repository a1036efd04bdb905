' Implements a Panel that paints its own background shape, border and text. OnPaintBackground
' fills a shape built by GetPath from Curvature and CurveMode, either solid or as a two-colour
' gradient with a three-point blend, and then draws the border. OnPaint then adds the Text inside
' the margins. The three enums feed those steps: CornerCurveMode chooses which corners GetPath
' rounds, LinearGradientMode gives the gradient direction, and BorderMode decides whether
' DrawBorder traces the rounded outline or draws straight side lines. Each appearance property,
' from BackColor2 through TextMarginVertical, repaints when set, while PreventMouseWheelScroll
' only changes how the wheel is handled.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace Global.MyControls

    ''' <summary>
    ''' Corners of a MyPanel that are rounded by Curvature, one bit per corner.
    ''' </summary>
    <Flags()>
    Public Enum CornerCurveMode
        ''' <summary>
        ''' None makes GetPath return a plain rectangle whatever the Curvature.
        ''' </summary>
        None = 0
        TopLeft = 1
        TopRight = 2
        BottomLeft = 4
        BottomRight = 8
        Top = TopLeft Or TopRight
        ''' <summary>
        ''' These four names share Top's value and behave exactly like it.
        ''' </summary>
        TopLeft_TopRight = Top
        TL_TR = Top
        BothTopRound = Top
        OnlyNorth = Top
        Bottom = BottomLeft Or BottomRight
        Diagonal = TopLeft Or BottomRight
        All = Top Or Bottom
    End Enum

    ''' <summary>
    ''' Direction of the BackColor to BackColor2 gradient; None paints BackColor alone.
    ''' </summary>
    Public Enum LinearGradientMode
        ''' <summary>
        ''' Values 0 to 3 match System.Drawing.Drawing2D.LinearGradientMode, which the direct cast
        ''' in OnPaintBackground relies on; None never reaches that cast.
        ''' </summary>
        Horizontal = 0
        Vertical = 1
        ForwardDiagonal = 2
        BackwardDiagonal = 3
        None = 4
    End Enum

    ''' <summary>
    ''' Sides of a MyPanel that get a border line, one bit per side. Rounded (0) draws the whole
    ''' outline, corners included; M_D_M_U draws the top and bottom lines only.
    ''' </summary>
    <Flags()>
    Public Enum BorderMode
        ''' <summary>
        ''' Rounded is tested by equality, so setting any side bit switches DrawBorder to straight
        ''' lines and drops the corner arcs.
        ''' </summary>
        Rounded = 0
        Top = 1
        Right = 2
        Bottom = 4
        Left = 8
        M_D_M_U = Top Or Bottom
        TopRightBottomLeft = Top Or Right Or Bottom Or Left
    End Enum

    ''' <summary>
    ''' A panel that paints a rounded, optionally gradient background, a border of its own and a
    ''' text placed by TextAlign and the two text margins.
    ''' </summary>
    Public Class MyPanel
        Inherits Panel

#Region "Fields"
        Private _BackColor2 As Color = Color.White
        ''' <summary>
        ''' With these defaults (no gradient, Curvature 0, BorderStyle None) the panel paints a
        ''' plain BackColor rectangle.
        ''' </summary>
        Private _GradientMode As LinearGradientMode = LinearGradientMode.None
        Private _BlendFactor As Single = 1.0!
        Private _BlendPosition As Single = 0.5!
        Private _BorderColor As Color = SystemColors.WindowText
        Private _BorderWidth As Single = 1.0!
        Private _BorderStyle As BorderStyle = BorderStyle.None
        Private _BorderMode As BorderMode = BorderMode.Rounded
        Private _Curvature As Integer = 0
        Private _CurveMode As CornerCurveMode = CornerCurveMode.All
        Private _TextAlign As ContentAlignment = ContentAlignment.MiddleCenter
        Private _TextMarginHorizontal As Integer = 0
        Private _TextMarginVertical As Integer = 0
        Private _PreventMouseWheelScroll As Boolean = False
#End Region

        Public Sub New()
            ' SupportsTransparentBackColor lets BackColor have an alpha below 255, a case that
            ' OnPaintBackground hands to the base painting.
            Me.SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                        ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
        End Sub

#Region "Properties"
        Public Property BackColor2() As Color
            Get
                Return _BackColor2
            End Get
            Set(ByVal value As Color)
                _BackColor2 = value : Invalidate()
            End Set
        End Property

        Public Property GradientMode() As LinearGradientMode
            Get
                Return _GradientMode
            End Get
            Set(ByVal value As LinearGradientMode)
                _GradientMode = value : Invalidate()
            End Set
        End Property

        ''' <summary>Share of BackColor2 reached at BlendPosition (0 to 1).</summary>
        Public Property BlendFactor() As Single
            Get
                Return _BlendFactor
            End Get
            Set(ByVal value As Single)
                ' Clamped into 0 to 1 because it becomes the middle Blend factor; BlendPosition is
                ' clamped the same way because it is the middle Blend position.
                _BlendFactor = Math.Max(0.0!, Math.Min(1.0!, value)) : Invalidate()
            End Set
        End Property

        Public Property BlendPosition() As Single
            Get
                Return _BlendPosition
            End Get
            Set(ByVal value As Single)
                _BlendPosition = Math.Max(0.0!, Math.Min(1.0!, value)) : Invalidate()
            End Set
        End Property

        Public Property BorderColor() As Color
            Get
                Return _BorderColor
            End Get
            Set(ByVal value As Color)
                _BorderColor = value : Invalidate()
            End Set
        End Property

        Public Property BorderWidth() As Single
            Get
                Return _BorderWidth
            End Get
            Set(ByVal value As Single)
                ' Not clamped; a width of 0 or less turns the border off in OnPaintBackground.
                _BorderWidth = value : Invalidate()
            End Set
        End Property

        ''' <summary>Any style but None draws the panel's own border in BorderColor.</summary>
        Public Shadows Property BorderStyle() As BorderStyle
            Get
                Return _BorderStyle
            End Get
            Set(ByVal value As BorderStyle)
                _BorderStyle = value : Invalidate()
            End Set
        End Property

        Public Property BorderMode() As BorderMode
            Get
                Return _BorderMode
            End Get
            Set(ByVal value As BorderMode)
                _BorderMode = value : Invalidate()
            End Set
        End Property

        ''' <summary>Corner radius in pixels.</summary>
        Public Property Curvature() As Integer
            Get
                Return _Curvature
            End Get
            Set(ByVal value As Integer)
                ' Negative radii become 0, which GetPath treats as square corners.
                _Curvature = Math.Max(0, value) : Invalidate()
            End Set
        End Property

        Public Property CurveMode() As CornerCurveMode
            Get
                Return _CurveMode
            End Get
            Set(ByVal value As CornerCurveMode)
                _CurveMode = value : Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' These attributes bring back the Text that Panel hides from the designer, so it is shown
        ''' and saved; the setter repaints because this class draws the text itself.
        ''' </summary>
        <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
        Public Overrides Property Text() As String
            Get
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                MyBase.Text = value : Invalidate()
            End Set
        End Property

        Public Property TextAlign() As ContentAlignment
            Get
                Return _TextAlign
            End Get
            Set(ByVal value As ContentAlignment)
                _TextAlign = value : Invalidate()
            End Set
        End Property

        Public Property TextMarginHorizontal() As Integer
            Get
                Return _TextMarginHorizontal
            End Get
            Set(ByVal value As Integer)
                ' The margin is taken off both sides: margin 10 on a 100-pixel-wide panel leaves
                ' an 80-pixel text area starting at x 10.
                _TextMarginHorizontal = value : Invalidate()
            End Set
        End Property

        Public Property TextMarginVertical() As Integer
            Get
                Return _TextMarginVertical
            End Get
            Set(ByVal value As Integer)
                _TextMarginVertical = value : Invalidate()
            End Set
        End Property

        ''' <summary>When True the wheel does not scroll an AutoScroll panel.</summary>
        Public Property PreventMouseWheelScroll() As Boolean
            Get
                Return _PreventMouseWheelScroll
            End Get
            Set(ByVal value As Boolean)
                _PreventMouseWheelScroll = value
            End Set
        End Property
#End Region

#Region "Painting"
        ''' <summary>
        ''' The outline of rect with the corners of CurveMode rounded by Curvature.
        ''' </summary>
        Protected Function GetPath(ByVal rect As RectangleF) As GraphicsPath
            Dim path As New GraphicsPath
            ' d is the corner diameter, twice Curvature but no more than the shorter side:
            ' Curvature 10 on a 15 by 40 rectangle gives d = 15.
            Dim d As Single = Math.Min(_Curvature * 2, Math.Min(rect.Width, rect.Height))
            ' A diameter under one pixel gives a plain rectangle, just as CurveMode None does.
            If d < 1 OrElse _CurveMode = CornerCurveMode.None Then
                path.AddRectangle(rect)
                Return path
            End If
            With rect
                ' Corners are added clockwise from top-left; GraphicsPath joins each piece to the
                ' previous one with a straight line, so those joins form the edges and a square
                ' corner needs only a zero-length line at its point.
                If (_CurveMode And CornerCurveMode.TopLeft) <> 0 Then path.AddArc(.X, .Y, d, d, 180, 90) Else path.AddLine(.X, .Y, .X, .Y)
                If (_CurveMode And CornerCurveMode.TopRight) <> 0 Then path.AddArc(.Right - d, .Y, d, d, 270, 90) Else path.AddLine(.Right, .Y, .Right, .Y)
                If (_CurveMode And CornerCurveMode.BottomRight) <> 0 Then path.AddArc(.Right - d, .Bottom - d, d, d, 0, 90) Else path.AddLine(.Right, .Bottom, .Right, .Bottom)
                If (_CurveMode And CornerCurveMode.BottomLeft) <> 0 Then path.AddArc(.X, .Bottom - d, d, d, 90, 90) Else path.AddLine(.X, .Bottom, .X, .Bottom)
            End With
            path.CloseFigure()
            Return path
        End Function

        Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim rect As New RectangleF(0, 0, Me.Width, Me.Height)
            If rect.Width < 1 OrElse rect.Height < 1 Then Return
            ' A see-through BackColor or an image is left to the base background painting, which
            ' shows the parent or the image behind the shape.
            If Me.BackColor.A < 255 OrElse Me.BackgroundImage IsNot Nothing Then
                MyBase.OnPaintBackground(e)
            ElseIf _Curvature > 0 AndAlso _CurveMode <> CornerCurveMode.None Then
                Using b As New SolidBrush(If(Me.Parent IsNot Nothing, Me.Parent.BackColor, SystemColors.Control))
                    g.FillRectangle(b, rect)
                End Using
            End If
            g.SmoothingMode = SmoothingMode.AntiAlias
            Using path As GraphicsPath = GetPath(rect)
                ' A background image suppresses both fills but not the border.
                If Me.BackgroundImage Is Nothing Then
                    If _GradientMode <> LinearGradientMode.None AndAlso Not _BackColor2.IsEmpty Then
                        Using b As New LinearGradientBrush(rect, Me.BackColor, _BackColor2, CType(_GradientMode, Drawing2D.LinearGradientMode))
                            Dim bl As New Blend(3)
                            ' Factors are shares of BackColor2 at the matching Positions: the
                            ' defaults, 1 at 0.5, reach BackColor2 half way and keep it to the far
                            ' edge.
                            bl.Factors = New Single() {0.0!, _BlendFactor, 1.0!}
                            bl.Positions = New Single() {0.0!, _BlendPosition, 1.0!}
                            b.Blend = bl
                            g.FillPath(b, path)
                        End Using
                    ElseIf Me.BackColor.A > 0 Then
                        Using b As New SolidBrush(Me.BackColor)
                            g.FillPath(b, path)
                        End Using
                    End If
                End If
                ' The border is drawn here, in the background pass, so the text drawn in OnPaint
                ' lies over it.
                If _BorderStyle <> BorderStyle.None AndAlso _BorderWidth > 0 Then DrawBorder(g)
            End Using
        End Sub

        Private Sub DrawBorder(ByVal g As Graphics)
            ' A pen is centred on its line, so the rectangle is inset by half the width to keep
            ' the stroke inside the control: width 4 gives a rectangle from (2, 2) of size Width-4
            ' by Height-4.
            Dim h As Single = _BorderWidth / 2
            Dim rect As New RectangleF(h, h, Me.Width - _BorderWidth, Me.Height - _BorderWidth)
            Using p As New Pen(_BorderColor, _BorderWidth)
                ' Rounded reuses GetPath on the inset rectangle, so the outline follows the same
                ' corners as the fill.
                If _BorderMode = BorderMode.Rounded Then
                    Using path As GraphicsPath = GetPath(rect)
                        g.DrawPath(p, path)
                    End Using
                Else
                    ' Side lines are drawn without anti-aliasing and span the whole width or
                    ' height, ignoring Curvature.
                    g.SmoothingMode = SmoothingMode.None
                    If (_BorderMode And BorderMode.Top) <> 0 Then g.DrawLine(p, 0, rect.Top, Me.Width, rect.Top)
                    If (_BorderMode And BorderMode.Bottom) <> 0 Then g.DrawLine(p, 0, rect.Bottom, Me.Width, rect.Bottom)
                    If (_BorderMode And BorderMode.Left) <> 0 Then g.DrawLine(p, rect.Left, 0, rect.Left, Me.Height)
                    If (_BorderMode And BorderMode.Right) <> 0 Then g.DrawLine(p, rect.Right, 0, rect.Right, Me.Height)
                End If
            End Using
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            ' The base call comes first so Paint handlers run before the text is drawn; an empty
            ' Text draws nothing more.
            MyBase.OnPaint(e)
            If String.IsNullOrEmpty(Me.Text) Then Return
            Dim rect As New Rectangle(_TextMarginHorizontal, _TextMarginVertical, Me.Width - 2 * _TextMarginHorizontal, Me.Height - 2 * _TextMarginVertical)
            Dim flags As TextFormatFlags = TextFormatFlags.WordBreak Or TextFormatFlags.NoPadding
            ' The two Select Case blocks set the horizontal and vertical flags separately; Left
            ' and Top alignments add no flag because those are TextRenderer's defaults.
            Select Case _TextAlign
                Case ContentAlignment.TopCenter, ContentAlignment.MiddleCenter, ContentAlignment.BottomCenter : flags = flags Or TextFormatFlags.HorizontalCenter
                Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight : flags = flags Or TextFormatFlags.Right
            End Select
            Select Case _TextAlign
                Case ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter, ContentAlignment.MiddleRight : flags = flags Or TextFormatFlags.VerticalCenter
                Case ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight : flags = flags Or TextFormatFlags.Bottom
            End Select
            TextRenderer.DrawText(e.Graphics, Me.Text, Me.Font, rect, If(Me.Enabled, Me.ForeColor, SystemColors.GrayText), flags)
        End Sub
#End Region

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            ' Marking the event handled and skipping the base call keeps the panel from scrolling
            ' and from raising MouseWheel.
            If _PreventMouseWheelScroll Then
                Dim he As HandledMouseEventArgs = TryCast(e, HandledMouseEventArgs)
                If he IsNot Nothing Then he.Handled = True
                Return
            End If
            MyBase.OnMouseWheel(e)
        End Sub

    End Class

End Namespace
