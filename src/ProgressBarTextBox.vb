''' <summary>
''' ProgressBarTextBox turns a TextBox into a read-only gauge: it draws a filled bar in proportion
''' to Value between MinValue and MaxValue, then draws the formatted number and unit centered over
''' it. Setting Value or MaxValue triggers a repaint. The other setters only store their value,
''' which appears on the next repaint. Once Value passes MaxValue, the bar and text switch to the
''' over-range colors. Focus handling hides the caret so the box never looks editable.
''' </summary>
Public Class ProgressBarTextBox
    Inherits TextBox

    Private _OnRangeSegmentColor As Color = Color.FromArgb(55, 217, 60)
    Private _OverRangeSegmentColor As Color = Color.FromArgb(252, 0, 0)
    Private _OverRangeForeColor As Color = Color.Yellow

    Private _Value As Double = 0
    Private _MaxValue As Double = 100
    Private _MinValue As Double = 0

    Private _DecimalPlaces As Integer = 0
    Private _Unit As String = ""

    Public Property OnRangeSegmentColor() As Color
        Get
            Return _OnRangeSegmentColor
        End Get
        Set(ByVal value As Color)
            _OnRangeSegmentColor = value
        End Set
    End Property

    Public Property OverRangeSegmentColor() As Color
        Get
            Return _OverRangeSegmentColor
        End Get
        Set(ByVal value As Color)
            _OverRangeSegmentColor = value
        End Set
    End Property

    Public Property OverRangeForeColor() As Color
        Get
            Return _OverRangeForeColor
        End Get
        Set(ByVal value As Color)
            _OverRangeForeColor = value
        End Set
    End Property

    Public Property Value() As Double
        Get
            Return _Value
        End Get
        Set(ByVal value As Double)
            _Value = value
            'Added for text value
            Me.Text = value
            Me.Invalidate()

        End Set
    End Property

    Public Property MaxValue() As Double
        Get
            Return _MaxValue
        End Get
        Set(ByVal value As Double)
            _MaxValue = value
            Me.Invalidate()
        End Set
    End Property

    Public Property MinValue() As Double
        Get
            Return _MinValue
        End Get
        Set(ByVal value As Double)
            If value < 0 Then value = 0
            _MinValue = value
        End Set
    End Property

    Public Property DecimalPlaces() As Integer
        Get
            Return _DecimalPlaces
        End Get
        Set(ByVal value As Integer)
            If value < 0 Then value = 0
            _DecimalPlaces = value
        End Set
    End Property

    Public Property Unit() As String
        Get
            Return _Unit
        End Get
        Set(ByVal value As String)
            _Unit = value
        End Set
    End Property

    Public ReadOnly Property IsOverRange() As Boolean
        Get
            ' This is a strict comparison, so a Value exactly equal to MaxValue still counts as on
            ' range, matching the color choice in OnPaint.
            Return (_Value > _MaxValue)
        End Get
    End Property

    Public Sub New()
        MyBase.New()

        Me.SetStyle(ControlStyles.Selectable, False)
        ' UserPaint makes WinForms route drawing through OnPaint instead of the native edit
        ' control.
        Me.SetStyle(ControlStyles.UserPaint, True)

        Me.Cursor = Cursors.Default
        Me.TabStop = False
        CharacterCasing = CharacterCasing.Upper
    End Sub

    Private Declare Function HideCaret Lib "user32" (ByVal hWnd As IntPtr) As IntPtr

    ''' <summary>
    ''' Hiding the caret on each focus gain keeps the control from showing a text cursor.
    ''' </summary>
    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        MyBase.OnGotFocus(e)
        HideCaret(Me.Handle)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)

        Dim valueSpan As Double = _MaxValue - _MinValue
        Dim pixelsOnRange As Integer
        If valueSpan = 0 Then
            pixelsOnRange = 0
        Else
            pixelsOnRange = CInt(((Me.Width - 6.0R) * (_Value - _MinValue) / valueSpan))
        End If
        If pixelsOnRange > Me.Width - 6 Then pixelsOnRange = Me.Width - 6

        If (pixelsOnRange > 0) Then
            Dim segmentColor As Color
            If (_Value <= _MaxValue) Then
                segmentColor = _OnRangeSegmentColor
            Else
                segmentColor = _OverRangeSegmentColor
            End If

            Dim onRangeLoc As New Rectangle(1, 1, pixelsOnRange, Me.Height - 1)
            Using onRangeBrush As New SolidBrush(segmentColor)
                e.Graphics.FillRectangle(onRangeBrush, onRangeLoc)
            End Using
        End If

        Dim textValue As String = Format(_Value, "0." & StrDup(_DecimalPlaces, "0"))
        If _Unit.Length > 0 Then textValue &= " " & _Unit

        Dim stringFormat As New StringFormat
        stringFormat.Alignment = StringAlignment.Center
        stringFormat.LineAlignment = StringAlignment.Center

        Dim textColor As Color
        If _Value <= _MaxValue Then
            textColor = Me.ForeColor
        Else
            textColor = _OverRangeForeColor
        End If
        ' When the control is disabled, the text color is drawn with alpha 180 so it looks faded.
        Dim foreBrush As SolidBrush
        If Me.Enabled Then
            foreBrush = New SolidBrush(textColor)
        Else
            foreBrush = New SolidBrush(Color.FromArgb(180, textColor))
        End If
        e.Graphics.DrawString(textValue, Me.Font, foreBrush, Me.ClientRectangle, stringFormat)
        foreBrush.Dispose()
        stringFormat.Dispose()

    End Sub

End Class
