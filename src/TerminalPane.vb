''' <summary>
''' Draws a read-only scrolling terminal that stores each row as a character array and paints only
''' the rows that fit. AddChar reads CR as a return to column zero and LF as a new row, and
''' overwrites characters in place at the caret. AddLine and OnResize set the scrollbar range from
''' the row count and VisibleRowCount. The highest value the user can reach is then the first row of
''' the bottom page. OnPaint draws from that value, and moving the bar only repaints.
''' </summary>
Public Class TerminalPane
    Inherits Control

    ''' <summary>
    ''' One character array per row. AddChar always writes into the last one.
    ''' </summary>
    Private InnerLines As New System.Collections.Generic.List(Of Char())
    Private WithEvents VScroll As VScrollBar = New VScrollBar

    Private Const ROW_HEIGHT As Integer = 13
    ''' <summary>
    ''' Set only in OnResize. At the default height it is CInt((100 - 6) / 13) = CInt(7.23) = 7
    ''' rows.
    ''' </summary>
    Private VisibleRowCount As Integer
    ''' <summary>
    ''' Column in the last row where AddChar writes next. CR, LF, AddLine and Clear reset it to 0.
    ''' </summary>
    Private CaretIndex As Integer

    Public Sub New()

        MyBase.New()
        Me.Size = Me.DefaultSize

        Me.VScroll.Location = New Point(Me.Width - Me.VScroll.Width - 2, 1)
        Me.VScroll.Height = Me.Height - 3
        Me.VScroll.Anchor = AnchorStyles.Bottom Or AnchorStyles.Top Or AnchorStyles.Right
        Me.VScroll.Enabled = False
        Me.Controls.Add(Me.VScroll)

        Me.SetStyle(System.Windows.Forms.ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(System.Windows.Forms.ControlStyles.OptimizedDoubleBuffer, True)
    End Sub

    Protected Overrides ReadOnly Property DefaultSize() As System.Drawing.Size
        Get
            Return New Size(200, 100)
        End Get
    End Property

    ''' <summary>
    ''' Builds new strings on each read, so changes to the returned list do not reach the terminal.
    ''' </summary>
    Public ReadOnly Property Lines() As System.Collections.Generic.List(Of String)
        Get
            Dim LinesText As New List(Of String)

            For Each Line As Char() In Me.InnerLines
                LinesText.Add(New String(Line))
            Next

            Return LinesText
        End Get
    End Property

    ''' <summary>
    ''' Every row, the last one included, ends with a newline. With no rows the result is "".
    ''' </summary>
    Public ReadOnly Property Text() As String
        Get
            Dim MyText As String = ""

            For Each Line As Char() In Me.InnerLines
                MyText = MyText & New String(Line) & Microsoft.VisualBasic.vbNewLine
            Next

            Return MyText
        End Get
    End Property

    ''' <summary>
    ''' The getter returns Nothing when there are no rows. The setter replaces the last row and
    ''' moves the caret to its end, so later characters are appended.
    ''' </summary>
    Public Property LastLine() As String
        Get
            If Me.InnerLines.Count = 0 Then
                Return Nothing
            End If
            Return New String(Me.InnerLines.Item(Me.InnerLines.Count - 1))
        End Get
        Set(ByVal Value As String)
            If Value IsNot Nothing Then
                Me.InnerLines.Item(Me.InnerLines.Count - 1) = Value.ToCharArray
                Me.CaretIndex = Me.InnerLines.Item(Me.InnerLines.Count - 1).Length
                If Me.CaretIndex < 0 Then
                    Me.CaretIndex = 0
                End If
                Invalidate()
            End If
        End Set
    End Property

    Public Sub AddLine(ByVal Line As String)
        Me.InnerLines.Add(Line.ToCharArray)
        Me.CaretIndex = 0

        If Me.InnerLines.Count <= Me.VisibleRowCount Then
            Me.VScroll.Enabled = False
        Else
            ' A scrollbar's highest user-reachable value is Maximum - LargeChange + 1. With
            ' LargeChange 10, SmallChange 1, 20 rows and 7 visible, Maximum = 22 and Value = 13,
            ' so OnPaint draws rows 13 to 19.
            Me.VScroll.Maximum = Me.VScroll.LargeChange - Me.VScroll.SmallChange + (Me.InnerLines.Count - Me.VisibleRowCount)
            Me.VScroll.Value = Me.VScroll.Maximum - Me.VScroll.LargeChange + Me.VScroll.SmallChange
            Me.VScroll.Enabled = True
        End If
    End Sub

    Public Sub AddChar(ByVal c As Char)
        'Move cursor to the start of line
        If c = vbCr Then
            Me.CaretIndex = 0
            Exit Sub
        End If
        'Move cursor to the start of a new line
        If c = vbLf Then
            Me.AddLine("")
            Invalidate()
            Exit Sub
        End If

        ' A character that arrives with no rows creates a row to write into.
        If Me.InnerLines.Count = 0 Then
            Me.AddLine("")
        End If
        ' Grows the row only when the caret is at or past its end, so inside the row a character
        ' overwrites. For example, "abc", then CR, then "X" gives "Xbc".
        If Me.InnerLines.Item(Me.InnerLines.Count - 1).Length - 1 < Me.CaretIndex Then
            Array.Resize(Me.InnerLines.Item(Me.InnerLines.Count - 1), Me.CaretIndex + 1)
        End If
        If Me.InnerLines.Item(Me.InnerLines.Count - 1).Length = 0 Then
            Array.Resize(Me.InnerLines.Item(Me.InnerLines.Count - 1), 1)
        End If

        Me.InnerLines.Item(Me.InnerLines.Count - 1)(Me.CaretIndex) = c
        Me.CaretIndex += 1

        ' Only for metacontroller, delete "# " from end of "last line".
        If Me.LastLine.EndsWith("# ") Then
            ' An empty array makes TrimEnd strip trailing white space, and the second call drops
            ' the trailing '#'. For example, "root# " becomes "root", and the setter moves the
            ' caret to the new end.
            Me.LastLine = Me.LastLine.TrimEnd(New Char() {}).TrimEnd(New Char() {"#"c})
        End If

        ' Keeps the view at the bottom while characters stream in. The value matches the one
        ' AddLine sets.
        Me.VScroll.Value = Me.VScroll.Maximum - Me.VScroll.LargeChange + Me.VScroll.SmallChange
        Invalidate()
    End Sub

    Public Sub Clear()
        Me.InnerLines.Clear()
        Me.CaretIndex = 0
        Me.VScroll.Enabled = False
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim Y As Integer = 3

        MyBase.OnPaint(e)

        If Me.InnerLines.Count = 0 Then
            GoTo Done
        End If

        Dim TextBrush As Brush = Brushes.Black
        ' Rows are drawn ROW_HEIGHT pixels apart, starting at Y = 3.
        If Me.InnerLines.Count <= Me.VisibleRowCount Then
            For I As Integer = 0 To Me.InnerLines.Count - 1
                e.Graphics.DrawString(New String(Me.InnerLines.Item(I)), Me.Font, TextBrush, New Point(0, Y))
                Y += ROW_HEIGHT
            Next
        Else
            ' Relies on the Maximum set in AddLine and OnResize to keep the last drawn index within the list.
            For I As Integer = Me.VScroll.Value To Me.VScroll.Value + Me.VisibleRowCount - 1
                e.Graphics.DrawString(New String(Me.InnerLines.Item(I)), Me.Font, TextBrush, New Point(0, Y))
                Y += ROW_HEIGHT
            Next
        End If

Done:
        System.Windows.Forms.ControlPaint.DrawBorder3D(e.Graphics(), Me.ClientRectangle)
    End Sub

    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        MyBase.OnResize(e)
        ' Six pixels are kept for the top and bottom margins.
        Me.VisibleRowCount = CInt((Me.Height - 6) / ROW_HEIGHT)
        If Me.InnerLines.Count <= Me.VisibleRowCount Then
            Me.VScroll.Enabled = False
        Else
            ' Uses the same formula as AddLine, so a resize shows the bottom rows for the new
            ' height.
            Me.VScroll.Maximum = Me.VScroll.LargeChange - Me.VScroll.SmallChange + (Me.InnerLines.Count - Me.VisibleRowCount)
            Me.VScroll.Value = Me.VScroll.Maximum - Me.VScroll.LargeChange + Me.VScroll.SmallChange
            Me.VScroll.Enabled = True
        End If
    End Sub

    Private Sub VScroll_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScroll.ValueChanged
        Me.Invalidate()
    End Sub

End Class
