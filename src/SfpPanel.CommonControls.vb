' Supplies shared WinForms helpers and small controls for the panels: a routine that re-fonts a
' control tree, a status label that shows values flagged with "!" in red, a shape control that
' dims its colors when disabled, and a composite trackbar that shows its value, minimum and
' maximum as scaled text. StateLabel takes its text and error state from SetState and then raises
' AfterSet. CustomTrackBar keeps the raw integer in its inner trackbar and builds each displayed
' number by dividing by ValuesRatio and formatting it to DecimalPlaces decimals. It re-raises the
' inner trackbar's input and focus events with itself as sender.
Imports MyClasses.MySscLab
Imports MyClasses.MyMath
Imports MyClasses.Metaspinner

Partial Public Class SfpPanel
    Inherits GraphicPanel


    ''' <summary>
    ''' Recurses depth-first, so a child's own children are updated before the child. A control
    ''' whose font differs from topControl's font gets referenceFont's family and size but keeps its
    ''' own style, so a bold label stays bold. Controls already using topControl's font are left
    ''' alone, and parent itself is never changed.
    ''' </summary>
    Protected Shared Sub SetFontStyles(ByVal topControl As Control, ByVal parent As Control, ByVal referenceFont As Font)
        For Each c As Control In parent.Controls
            If c.Controls IsNot Nothing AndAlso c.Controls.Count > 0 Then
                SetFontStyles(topControl, c, referenceFont)
            End If
            If Not c.Font.Equals(topControl.Font) Then
                c.Font = New Font(referenceFont, c.Font.Style)
            End If
        Next
    End Sub

End Class

Public Class StateLabel
    Inherits MyControls.MyPanel

    ''' <summary>
    ''' SystemColors.Control lightened by 8 on each channel, so a control color of 240,240,240 gives
    ''' 248,248,248.
    ''' </summary>
    Protected Friend NormalColor As Color = Color.FromArgb(SystemColors.Control.R + 8, SystemColors.Control.G + 8, SystemColors.Control.B + 8)

    Public Delegate Sub AfterSetEventHandler()
    ''' <summary>
    ''' Raised as the last step of both SetState overloads, after the text and colors are updated.
    ''' </summary>
    Public Event AfterSet As AfterSetEventHandler

    Private _VarName As String

    Public Property VarName() As String
        Get
            Return _VarName
        End Get
        Set(ByVal value As String)
            _VarName = value
        End Set
    End Property

    Private _ShowAsNormalLabel As Boolean = False

    Public Property ShowAsNormalLabel() As Boolean
        Get
            Return _ShowAsNormalLabel
        End Get
        Set(ByVal value As Boolean)
            _ShowAsNormalLabel = value
            ' Transparent mode also stops OnPaintBackground from drawing the bevel. Setting False
            ' restores NormalColor even when the label is currently red, which clears IsErrored.
            If value = True Then
                Me.BackColor = Color.Transparent
            Else
                Me.BackColor = NormalColor
            End If
        End Set
    End Property


    ''' <summary>
    ''' Derived only from the background color, which SetState turns red when the value carries "!".
    ''' </summary>
    Public ReadOnly Property IsErrored() As Boolean
        Get
            Return (Me.BackColor = Color.Red)
        End Get
    End Property

    Public Sub New()
        MyBase.BorderStyle = BorderStyle.None
        MyBase.Size = New Size(79, 14)
        MyBase.TextAlign = ContentAlignment.TopCenter

        MyBase.BackColor = NormalColor
    End Sub

    ''' <summary>
    ''' A "!" anywhere in the trimmed value marks an error, but only leading and trailing "!" are
    ''' stripped from the shown text. For example, "12.5!" with unit "V" gives a red background and
    ''' the text "12.5 V".
    ''' </summary>
    Public Overridable Sub SetState(ByVal var As MyClasses.Mainframe.Board.MenuVariable)
        If var.CurrentValue.Trim.Contains("!") = False Then
            ' In normal-label mode the background stays transparent and only the text color is
            ' reset.
            If _ShowAsNormalLabel = False Then MyBase.BackColor = NormalColor
            MyBase.ForeColor = SystemColors.WindowText
        Else
            MyBase.BackColor = Color.Red
            MyBase.ForeColor = Color.Yellow
        End If
        MyBase.Text = var.CurrentValue.Trim.Trim("!"c)

        ' The unit is appended only when it is not "U" or "Nr" and the text parses as an en-US
        ' number, so text such as "OFF" gets no unit.
        If var.Unit.Length > 0 AndAlso var.Unit <> "U" AndAlso var.Unit <> "Nr" AndAlso IsNumeric(Me.Text) Then
            Me.Text &= " " & var.Unit
        End If
        RaiseEvent AfterSet()
    End Sub

    ''' <summary>
    ''' Uses the same coloring rules as the MenuVariable overload but never appends a unit.
    ''' </summary>
    Public Sub SetState(ByVal state As String)
        If state.Trim.Contains("!") = False Then
            If _ShowAsNormalLabel = False Then MyBase.BackColor = NormalColor
            MyBase.ForeColor = SystemColors.WindowText
        Else
            MyBase.BackColor = Color.Red
            MyBase.ForeColor = Color.Yellow
        End If
        MyBase.Text = state.Trim.Trim("!"c)
        RaiseEvent AfterSet()
    End Sub

    ''' <summary>
    ''' Draws a sunken bevel, gray on the left and top edges and white on the right and bottom, only
    ''' when the control is not shown as a plain label.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal pevent As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(pevent)
        If _ShowAsNormalLabel = False Then
            Dim gr As Pen = New Pen(Color.FromArgb(160, 160, 160))
            pevent.Graphics.DrawLine(gr, 0, Me.Height - 1, 0, 0)
            pevent.Graphics.DrawLine(gr, 0, 0, Me.Width - 1, 0)

            gr.Dispose()

            Dim wh As Pen = New Pen(System.Drawing.Brushes.White)
            pevent.Graphics.DrawLine(wh, Me.Width - 1, 0, Me.Width - 1, Me.Height - 1)
            pevent.Graphics.DrawLine(wh, Me.Width - 1, Me.Height - 1, 0, Me.Height - 1)

            wh.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Uses Float style with en-US culture, so "." is the decimal separator whatever the system
    ''' culture is. Thousands separators are not accepted, so "1,5" and "1,000" both fail.
    ''' </summary>
    Protected Friend Function IsNumeric(ByVal value As String) As Boolean
        Dim res As Double
        Return Double.TryParse(value, Globalization.NumberStyles.Float, New Globalization.CultureInfo("En-US"), res)
    End Function

End Class

''' <summary>
''' Stores the requested colors in fields and pushes them to the base control, with alpha 128 when
''' the control is disabled.
''' </summary>
Public Class MyShapeControl
    Inherits MyControls.ShapeControl

    Private lBackColor As Color
    Private lBorderColor As Color

    ''' <summary>
    ''' Each set re-applies the colors so the enabled or disabled look stays correct.
    ''' </summary>
    Public Property BackColor() As Color
        Get
            Return lBackColor
        End Get
        Set(value As Color)
            lBackColor = value
            SetMybaseColors()
        End Set
    End Property

    Public Property BorderColor() As Color
        Get
            Return lBorderColor
        End Get
        Set(value As Color)
            lBorderColor = value
            SetMybaseColors()
        End Set
    End Property

    ''' <summary>
    ''' Colors are updated before the base raises EnabledChanged, so handlers already see the dimmed
    ''' or restored colors.
    ''' </summary>
    Protected Overrides Sub OnEnabledChanged(e As EventArgs)
        SetMybaseColors()
        MyBase.OnEnabledChanged(e)
    End Sub

    Private Sub SetMybaseColors()
        If Me.Enabled Then
            MyBase.BackColor = lBackColor
            MyBase.BorderColor = lBorderColor
        Else
            ' Keeps the RGB channels and replaces only the alpha with 128, drawing the shape half
            ' transparent.
            MyBase.BackColor = Color.FromArgb(128, lBackColor)
            MyBase.BorderColor = Color.FromArgb(128, lBorderColor)
        End If
    End Sub

End Class

''' <summary>
''' Value, Minimum and Maximum are raw integers held by the inner trackbar. Their labels show value
''' / ValuesRatio with DecimalPlaces decimals, so a Value of 1234 with ratio 100 and 2 places shows
''' "12.34".
''' </summary>
Public Class CustomTrackBar
    Inherits UserControl

    Public Event ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Shadows Event MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Public Shadows Event KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    Public Shadows Event MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Public Shadows Event KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    Public Shadows Event GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)

#Region "Properties"


    Public Property Value() As Integer
        Get
            Return NoFocusCuesTrackBar1.Value
        End Get
        Set(ByVal value As Integer)
            NoFocusCuesTrackBar1.Value = value
            ' The format is "0." followed by DecimalPlaces zeros, so 2 places gives "0.00".
            txtValue.Text = Format(value / _ValuesRatio, "0." & StrDup(_DecimalPlaces, "0"))

        End Set
    End Property

    Public Property Maximum() As Integer
        Get
            Return NoFocusCuesTrackBar1.Maximum
        End Get
        Set(ByVal value As Integer)

            NoFocusCuesTrackBar1.Maximum = value

            lblMax.Text = Format(value / _ValuesRatio, "0." & StrDup(_DecimalPlaces, "0"))

        End Set
    End Property

    Public Property Minimum() As Integer
        Get
            Return NoFocusCuesTrackBar1.Minimum
        End Get
        Set(ByVal value As Integer)

            NoFocusCuesTrackBar1.Minimum = value

            lblMin.Text = Format(value / _ValuesRatio, "0." & StrDup(_DecimalPlaces, "0"))

        End Set
    End Property

    ''' <summary>
    ''' ValuesRatio and DecimalPlaces are read only when a label is next written, and changing them
    ''' does not refresh existing text. Set them before Value, Minimum and Maximum.
    ''' </summary>
    Private _ValuesRatio As Double = 1
    Public Property ValuesRatio() As Double
        Get
            Return _ValuesRatio
        End Get
        Set(ByVal value As Double)
            _ValuesRatio = value
        End Set
    End Property

    Private _DecimalPlaces As Integer = 0
    Public Property DecimalPlaces() As Integer
        Get
            Return _DecimalPlaces
        End Get
        Set(ByVal value As Integer)
            _DecimalPlaces = value
        End Set
    End Property

    Public Property SmallChange() As Integer
        Get
            Return NoFocusCuesTrackBar1.SmallChange
        End Get
        Set(ByVal value As Integer)
            NoFocusCuesTrackBar1.SmallChange = value
        End Set
    End Property

    Public Property LargeChange() As Integer
        Get
            Return NoFocusCuesTrackBar1.LargeChange
        End Get
        Set(ByVal value As Integer)
            NoFocusCuesTrackBar1.LargeChange = value
        End Set
    End Property

    Public Property TickStyle() As System.Windows.Forms.TickStyle
        Get
            Return NoFocusCuesTrackBar1.TickStyle
        End Get
        Set(ByVal value As System.Windows.Forms.TickStyle)
            ' txtValue moves 9 pixels right on entering Both and 9 pixels back on leaving it. The
            ' shift happens only on a change to or from Both, so repeated sets do not accumulate.
            Dim wasBoth As Boolean = (NoFocusCuesTrackBar1.TickStyle = Windows.Forms.TickStyle.Both)
            NoFocusCuesTrackBar1.TickStyle = value
            If value = Windows.Forms.TickStyle.Both AndAlso Not wasBoth Then
                txtValue.Left += 9
            ElseIf value <> Windows.Forms.TickStyle.Both AndAlso wasBoth Then
                txtValue.Left -= 9
            End If
        End Set
    End Property

    Public Property TickFrequency() As System.Windows.Forms.TickStyle
        Get
            Return NoFocusCuesTrackBar1.TickFrequency
        End Get
        Set(ByVal value As System.Windows.Forms.TickStyle)
            NoFocusCuesTrackBar1.TickFrequency = value
        End Set
    End Property

    Public Property Orientation() As System.Windows.Forms.Orientation
        Get
            Return NoFocusCuesTrackBar1.Orientation
        End Get
        Set(ByVal value As System.Windows.Forms.Orientation)
            NoFocusCuesTrackBar1.Orientation = value
        End Set
    End Property

    Public Overloads Property Text() As String
        Get
            Return lblTitle.Text
        End Get
        Set(ByVal value As String)
            lblTitle.Text = value
        End Set
    End Property

#End Region

#Region "Events"

    ''' <summary>
    ''' The border on lblTitle serves as the focus indicator, and LostFocus removes it.
    ''' </summary>
    Private Sub NoFocusCuesTrackBar1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NoFocusCuesTrackBar1.GotFocus

        lblTitle.BorderStyle = BorderStyle.FixedSingle
        RaiseEvent GotFocus(Me, e)
    End Sub

    Private Sub NoFocusCuesTrackBar1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NoFocusCuesTrackBar1.KeyDown

        RaiseEvent KeyDown(Me, e)
    End Sub

    Private Sub NoFocusCuesTrackBar1_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles NoFocusCuesTrackBar1.KeyUp

        RaiseEvent KeyUp(Me, e)
    End Sub

    Private Sub NoFocusCuesTrackBar1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NoFocusCuesTrackBar1.LostFocus

        lblTitle.BorderStyle = BorderStyle.None
    End Sub

    Private Sub NoFocusCuesTrackBar1_MouseDown(sender As Object, e As MouseEventArgs) Handles NoFocusCuesTrackBar1.MouseDown

        RaiseEvent MouseDown(Me, e)
    End Sub

    Private Sub NoFocusCuesTrackBar1_MouseUp(sender As Object, e As MouseEventArgs) Handles NoFocusCuesTrackBar1.MouseUp

        RaiseEvent MouseUp(Me, e)
    End Sub

    ''' <summary>
    ''' Refreshes the shown value for every change, including keyboard and mouse input, before
    ''' notifying listeners with this control as sender.
    ''' </summary>
    Private Sub NoFocusCuesTrackBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NoFocusCuesTrackBar1.ValueChanged

        txtValue.Text = Format(NoFocusCuesTrackBar1.Value / _ValuesRatio, "0." & StrDup(_DecimalPlaces, "0"))

        RaiseEvent ValueChanged(Me, e)
    End Sub

#End Region

End Class
