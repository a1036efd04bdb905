''' <summary>
''' Provides two custom Windows Forms input controls, each wrapping a borderless multiline TextBox
''' inside a Control. MyNumericUpDown holds a Decimal kept between Minimum and Maximum and paints
''' its own plus and minus buttons at the right edge. A mouse press steps the value once right away,
''' and two timers then repeat the step while the button is held. Typed text is filtered per
''' keystroke and parsed back into Value on Enter or when the box loses focus, and SetText rewrites
''' the box so it shows _Value after each change. MyTextbox mirrors its own Text to and from an
''' inner TextBox, using a flag so the two change handlers do not feed each other.
''' </summary>
<System.ComponentModel.DefaultEvent("ValueChanged")> Public Class MyNumericUpDown
    Inherits Control
    Private TextRect As Rectangle
    ''' <summary>
    ''' Hit areas for the plus and minus buttons, recomputed in OnResize and used both for mouse hit
    ''' testing and for painting.
    ''' </summary>
    Private UpRect As Rectangle
    Private DownRect As Rectangle
    ''' <summary>
    ''' Set while the mouse is held on a button; OnPaint uses it for the pushed look and
    ''' tmrIncDec_Tick uses it to pick the step direction.
    ''' </summary>
    Private UpPressed As Boolean = False
    Private DownPressed As Boolean
    ''' <summary>
    ''' Repeat timer, started only by tmrStartIncDec, so holding a button waits 500 ms and then
    ''' steps every 50 ms.
    ''' </summary>
    Friend WithEvents tmrIncDec As System.Windows.Forms.Timer
    Friend WithEvents tmrStartIncDec As System.Windows.Forms.Timer
    Private components As System.ComponentModel.IContainer
    Private WithEvents TextBox As TextBox
    ''' <summary>
    ''' The defaults give a whole-number range of 0 to 100 starting at 0. The Minimum and Maximum
    ''' setters keep Minimum &lt;= Maximum by moving the other bound and do not touch _Value.
    ''' </summary>
    Private _DecimalPlaces As Integer = 0
    Private _Increment As Decimal = 1
    Private _Minimum As Decimal = 0
    Private _Maximum As Decimal = 100
    Private _Value As Decimal = 0
    Public Sub New()
        Me.components = New System.ComponentModel.Container()
        Me.tmrStartIncDec = New System.Windows.Forms.Timer(Me.components)
        Me.tmrStartIncDec.Interval = 500
        Me.tmrIncDec = New System.Windows.Forms.Timer(Me.components)
        Me.tmrIncDec.Interval = 50
        Me.SuspendLayout()
        Me.TextBox = New TextBox
        Me.TextBox.BorderStyle = BorderStyle.None
        Me.TextBox.Location = New Point(1, 1)
        Me.TextBox.Multiline = True
        ' Width and Height still equal DefaultSize here (100 by 15), giving an 84 by 13 box that
        ' leaves a Height-wide strip on the right for the buttons; OnResize repeats this sizing.
        Me.TextBox.Size = New Size(Me.Width - Me.Height - 1, Me.Height - 2)
        Me.TextBox.TextAlign = HorizontalAlignment.Center
        Controls.Add(Me.TextBox)
        Me.ResumeLayout(False)
        Me.BackColor = SystemColors.Window
        ' Called directly so the button rectangles exist before the first paint or click.
        Me.OnResize(EventArgs.Empty)
    End Sub
    ''' <summary>
    ''' Shadows the base Text so reads and writes go to the inner TextBox, and hides it from the
    ''' designer so it is not serialized.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)> Public Shadows Property Text() As String
        Get
            Return Me.TextBox.Text
        End Get
        Set(ByVal value As String)
            Me.TextBox.Text = value
        End Set
    End Property
    Protected Overrides ReadOnly Property DefaultSize() As Size
        Get
            Return New Size(100, 15)
        End Get
    End Property
    Property DecimalPlaces() As Integer
        Get
            Return _DecimalPlaces
        End Get
        Set(ByVal Value As Integer)
            _DecimalPlaces = Value
        End Set
    End Property
    Property Increment() As Decimal
        Get
            Return _Increment
        End Get
        Set(ByVal Value As Decimal)
            _Increment = Value
        End Set
    End Property
    Property Minimum() As Decimal
        Get
            Return _Minimum
        End Get
        Set(ByVal Value As Decimal)
            _Minimum = Value
            ' Raising Minimum above Maximum pulls Maximum up with it, so Minimum=150 with
            ' Maximum=100 leaves both at 150.
            If _Maximum < _Minimum Then _Maximum = _Minimum
        End Set
    End Property
    Property Maximum() As Decimal
        Get
            Return _Maximum
        End Get
        Set(ByVal Value As Decimal)
            _Maximum = Value
            If _Minimum > _Maximum Then _Minimum = _Maximum
        End Set
    End Property
    Property Value() As Decimal
        Get
            Return _Value
        End Get
        Set(ByVal Value As Decimal)
            Dim changed As Boolean
            ' Out-of-range values snap to the nearest bound without rounding. In-range values are
            ' rounded to DecimalPlaces with Decimal banker's rounding, so with one place 3.14
            ' becomes 3.1 and 2.25 becomes 2.2.
            If Value < _Minimum Then
                Value = _Minimum
            ElseIf Value > _Maximum Then
                Value = _Maximum
            Else
                Value = Math.Round(Value, _DecimalPlaces)
            End If
            ' The comparison runs after clamping and rounding, so assigning 3.14 when 3.1 is
            ' stored refreshes the text but raises no event.
            changed = (Value <> _Value)
            _Value = Value
            SetText()
            If changed Then
                RaiseEvent ValueChanged(Me, EventArgs.Empty)
            End If
        End Set
    End Property
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox.KeyPress
        ' Enter also fails the filter below and is marked handled, so the multiline box never gets
        ' a line break.
        If Asc(e.KeyChar) = Keys.Enter Then
            CommitText()
        End If
        ' Only digits, '-', the installed UI culture's decimal separator and Backspace get
        ' through. Where they are placed is not checked here, so malformed text is left for
        ' CommitText to reject.
        If Not e.KeyChar Like "[0-9]" And Not e.KeyChar Like "-" And Not e.KeyChar Like My.Computer.Info.InstalledUICulture.NumberFormat.NumberDecimalSeparator And Asc(e.KeyChar) <> Keys.Back Then
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox.LostFocus
        CommitText()
    End Sub
    ''' <summary>
    ''' Text that parses goes through the Value setter for clamping and rounding. Unparseable or
    ''' empty text is replaced by the current value.
    ''' </summary>
    Private Sub CommitText()
        Dim parsed As Decimal
        If Decimal.TryParse(TextBox.Text, parsed) Then
            Value = parsed
        Else
            SetText()
        End If
    End Sub
    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
        TextBox.Size = New Size(Me.Width - Me.Height - 1, Me.Height - 2)
        ' Each button is Height pixels wide and 8 tall. At 100 by 15 the plus button spans y 0–7
        ' and the minus button y 7–14, so row 7 belongs to both and OnMouseDown picks plus because
        ' it tests UpRect first.
        UpRect = New Rectangle(Me.Width - Height, 0, Me.Height, 8)
        DownRect = New Rectangle(Me.Width - Height, 7, Me.Height, 8)
    End Sub
    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        If UpRect.Contains(e.Location) Then
            UpPressed = True
            Me.Invalidate(UpRect)
            ' One step happens immediately, and tmrStartIncDec then waits 500 ms before repeating
            ' starts.
            IncrementValue()
            tmrStartIncDec.Start()
        ElseIf DownRect.Contains(e.Location) Then
            DownPressed = True
            Me.Invalidate(DownRect)
            DecrementValue()
            tmrStartIncDec.Start()
        End If
    End Sub
    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        ' Releasing the mouse anywhere stops both timers and clears both flags. The full
        ' invalidate redraws both buttons unpressed.
        tmrIncDec.Stop()
        tmrStartIncDec.Stop()
        UpPressed = False
        DownPressed = False
        Me.Invalidate()
    End Sub
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim strFormat As New StringFormat
        strFormat.Alignment = StringAlignment.Center
        strFormat.LineAlignment = StringAlignment.Center
        ' IIf returns Object, hence the CType back to ButtonState.
        ControlPaint.DrawButton(e.Graphics, UpRect, CType(IIf(UpPressed, ButtonState.Pushed, ButtonState.Flat), ButtonState))
        ControlPaint.DrawButton(e.Graphics, DownRect, CType(IIf(DownPressed, ButtonState.Pushed, ButtonState.Flat), ButtonState))
        e.Graphics.DrawString("+", Me.Font, Brushes.Black, UpRect, strFormat)
        e.Graphics.DrawString("-", Me.Font, Brushes.Black, DownRect, strFormat)
        ControlPaint.DrawBorder(e.Graphics, ClientRectangle, SystemColors.WindowFrame, ButtonBorderStyle.Solid)
        strFormat.Dispose()
    End Sub
    Private Sub tmrStartIncDec_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrStartIncDec.Tick
        ' This keeps ticking every 500 ms while the button is held, but Start on a running timer
        ' has no effect, so repeating runs at 50 ms until OnMouseUp stops both timers.
        tmrIncDec.Start()
    End Sub
    Private Sub tmrIncDec_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrIncDec.Tick
        If UpPressed Then
            IncrementValue()
        ElseIf DownPressed Then
            DecrementValue()
        End If
    End Sub
    Private Sub IncrementValue()
        ' Steps only when the whole increment fits, so Value 99.5 with Increment 1 and Maximum 100
        ' stays put. It writes _Value directly, bypassing the setter's rounding, and raises
        ' ValueChanged on every step.
        If _Value + _Increment <= _Maximum Then
            _Value += _Increment
            SetText()
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End If
    End Sub
    Private Sub DecrementValue()
        If _Value - _Increment >= _Minimum Then
            _Value -= _Increment
            SetText()
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End If
    End Sub
    Private Sub SetText()
        ' With no decimals the Decimal converts to text implicitly. Otherwise a pattern such as
        ' "0.00" pads trailing zeros, so 3.5 shows as 3.50.
        If _DecimalPlaces = 0 Then
            TextBox.Text = _Value
        Else
            TextBox.Text = Format(_Value, "0." & StrDup(_DecimalPlaces, "0"))
        End If
    End Sub
    Public Event ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)

End Class
Public Class MyTextbox
    Inherits Control
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' True while OnTextChanged copies the base Text into TextBox1, so TextBox1_TextChanged does
    ''' not write the same text back.
    ''' </summary>
    Dim internal As Boolean
    Public Sub New()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SuspendLayout()

        'TextBox1
        Me.TextBox1.Location = New System.Drawing.Point(1, 0)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Multiline = True
        Me.TextBox1.AcceptsReturn = False
        ' Sized from DefaultSize (100 by 15) at construction, one pixel narrower on each side.
        Me.TextBox1.Size = New System.Drawing.Size(Width - 2, Height - 1)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.TextAlign = HorizontalAlignment.Center
        'Control box border
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None

        'Panel1
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        ' The bordered panel fills the control and draws the visible frame around the borderless
        ' TextBox.
        Me.Panel1.Dock = DockStyle.Fill
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 100)

        Me.Controls.Add(Panel1)
        Me.Panel1.Controls.Add(TextBox1)
        Me.ResumeLayout(False)


    End Sub
    Protected Overrides ReadOnly Property DefaultSize() As Size
        Get
            Return New Size(100, 15)
        End Get
    End Property
    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        MyBase.OnTextChanged(e)
        internal = True
        TextBox1.Text = MyBase.Text
        internal = False
    End Sub
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
    End Sub
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox1.KeyDown
        ' Suppressing Enter keeps the multiline box to a single line.
        If e.KeyData = Keys.Enter Or e.KeyData = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox1.TextChanged
        ' Typing updates the control's own Text, which fires OnTextChanged. The flag set there
        ' stops that call from assigning TextBox1.Text again.
        If Not internal Then
            MyBase.Text = TextBox1.Text
        End If
    End Sub
End Class
