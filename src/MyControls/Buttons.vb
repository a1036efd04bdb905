' Three Windows Forms controls that change how a standard control looks or reacts. ImageButton
' keeps its three images in its own fields and puts the one that fits the hover, pressed and
' enabled state into the base PictureBox image, recomputing on every mouse or enabled change.
' SplitButton reserves a 16-pixel strip on its right and paints an arrow there. A left press in
' that strip shows ContextMenuStrip instead of pressing the button.
Namespace Global.MyControls

    ''' <summary>A button that draws no focus rectangle.</summary>
    Public Class MyButton
        Inherits Button

        Protected Overrides ReadOnly Property ShowFocusCues() As Boolean
            Get
                ' Returning False means the dotted focus rectangle is not drawn, even after
                ' keyboard navigation.
                Return False
            End Get
        End Property

    End Class

    ''' <summary>
    ''' A picture that acts as a button: it shows HoverImage under the mouse and PressedImage while
    ''' the left button is held, and Image otherwise.
    ''' </summary>
    Public Class ImageButton
        Inherits PictureBox

        ''' <summary>
        ''' These hold the images the caller set; the base Image holds only the one ShowImage
        ''' picked.
        ''' </summary>
        Private _Image As Image
        Private _HoverImage As Image
        Private _PressedImage As Image
        Private _Hover As Boolean = False
        Private _Pressed As Boolean = False
        Private _IsBackgroungTransparent As Boolean = False

        Public Sub New()
            ' StretchImage makes each of the three images fill the button, whatever its own size.
            Me.SizeMode = PictureBoxSizeMode.StretchImage
            Me.Cursor = Cursors.Hand
        End Sub

        ''' <summary>
        ''' Shadows hides the base Image, so setting this stores the normal image and leaves
        ''' ShowImage to decide what is shown.
        ''' </summary>
        Public Shadows Property Image() As Image
            Get
                Return _Image
            End Get
            Set(ByVal value As Image)
                _Image = value : ShowImage()
            End Set
        End Property

        Public Property HoverImage() As Image
            Get
                Return _HoverImage
            End Get
            Set(ByVal value As Image)
                _HoverImage = value : ShowImage()
            End Set
        End Property

        Public Property PressedImage() As Image
            Get
                Return _PressedImage
            End Get
            Set(ByVal value As Image)
                _PressedImage = value : ShowImage()
            End Set
        End Property

        ''' <summary>True shows the parent through the picture's transparent pixels.</summary>
        Public Property IsBackgroungTransparent() As Boolean
            Get
                Return _IsBackgroungTransparent
            End Get
            Set(ByVal value As Boolean)
                _IsBackgroungTransparent = value
                ' Setting False leaves BackColor as it was; only True changes it.
                If value Then MyBase.BackColor = Color.Transparent
            End Set
        End Property

        ''' <summary>
        ''' A press wins over hover. A press without PressedImage falls back to HoverImage, and a
        ''' missing HoverImage falls back to Image. A disabled button always shows Image.
        ''' </summary>
        Private Sub ShowImage()
            Dim img As Image = _Image
            If Me.Enabled Then
                If _Pressed AndAlso _PressedImage IsNot Nothing Then
                    img = _PressedImage
                ElseIf (_Hover OrElse _Pressed) AndAlso _HoverImage IsNot Nothing Then
                    img = _HoverImage
                End If
            End If
            MyBase.Image = img
        End Sub

        Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
            _Hover = True : ShowImage()
            MyBase.OnMouseEnter(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
            ' Leaving also clears the press, so the button stays unpressed if the mouse comes back
            ' while still held.
            _Hover = False : _Pressed = False : ShowImage()
            MyBase.OnMouseLeave(e)
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            ' Only the left button sets the press, but the base event is raised for any button.
            If e.Button = MouseButtons.Left Then _Pressed = True : ShowImage()
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            ' Releasing any button clears the press.
            _Pressed = False : ShowImage()
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnEnabledChanged(ByVal e As EventArgs)
            ShowImage()
            MyBase.OnEnabledChanged(e)
        End Sub

    End Class

    ''' <summary>
    ''' A button with a drop-down arrow on its right: a click on the arrow opens ContextMenuStrip
    ''' below the button, a click elsewhere is an ordinary Click.
    ''' </summary>
    Public Class SplitButton
        Inherits Button

        ''' <summary>
        ''' Width of the arrow strip; it is also the amount added to the preferred width for the
        ''' arrow.
        ''' </summary>
        Private Const ArrowWidth As Integer = 16

        Private ReadOnly Property ArrowBounds() As Rectangle
            Get
                Return New Rectangle(Me.Width - ArrowWidth, 0, ArrowWidth, Me.Height)
            End Get
        End Property

        Public Overrides Function GetPreferredSize(ByVal proposedSize As Size) As Size
            ' From the text, not the base size: where the base keeps GrowOnly by returning the current
            ' width (Mono), adding the arrow to it widened the button at every layout.
            Dim s As Size = MyBase.GetPreferredSize(proposedSize)
            ' Preferred width is text + padding + 16 spare pixels + the arrow strip. Example: text
            ' 60 px and padding 6 give 60 + 6 + 16 + 16 = 98. The height comes from the base.
            Return New Size(TextRenderer.MeasureText(Text, Font).Width + Padding.Horizontal + 16 + ArrowWidth, s.Height)
        End Function

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            ' A left press inside the arrow strip opens the menu at the button's lower-left corner
            ' and skips the base press handling.
            If e.Button = MouseButtons.Left AndAlso Me.ContextMenuStrip IsNot Nothing AndAlso ArrowBounds.Contains(e.Location) Then
                Me.ContextMenuStrip.Show(Me, New Point(0, Me.Height))
                Return
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnPaint(ByVal pevent As PaintEventArgs)
            MyBase.OnPaint(pevent)
            ' The arrow is a small triangle centred in the strip, grey when disabled. A
            ' ControlDark line, inset 4 px at the top and 5 px at the bottom, separates the strip
            ' from the text.
            Dim r As Rectangle = ArrowBounds
            Dim cx As Integer = r.Left + r.Width \ 2
            Dim cy As Integer = r.Top + r.Height \ 2
            Using b As New SolidBrush(If(Me.Enabled, Me.ForeColor, SystemColors.GrayText))
                pevent.Graphics.FillPolygon(b, New Point() {New Point(cx - 4, cy - 2), New Point(cx + 4, cy - 2), New Point(cx, cy + 2)})
            End Using
            Using p As New Pen(SystemColors.ControlDark)
                pevent.Graphics.DrawLine(p, r.Left, r.Top + 4, r.Left, r.Bottom - 5)
            End Using
        End Sub

    End Class

End Namespace
