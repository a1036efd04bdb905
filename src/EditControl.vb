''' <summary>
''' A pop-up editor offering three inputs, a list, a numeric spinner and a text box, where whichever
''' one is visible supplies the value. The Set link, Enter or a double-click reports that value
''' through SetClick, and Escape or the Cancel link raise CancelClick. Most user activity also
''' raises RestartTimeout. The list is owner-drawn with centred text. When the control is shown,
''' focus goes to the first visible input, checked in the order list, spinner, text box, and a timer
''' repaints the list once shortly afterwards.
''' </summary>
Public Class EditControl

    Sub New(ByVal charHeight As Integer)

        ' This call is required by the Windows Forms designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ListBox1.ItemHeight = charHeight - 1

    End Sub

    Private Sub ListBox1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles ListBox1.DrawItem

        'Tough choice here: Whether to use a solid brush fill instead of the DrawItem default 
        'to ensure the full item rectangle gets filled.
        Using LBItemFormat As New StringFormat
        LBItemFormat.Alignment = StringAlignment.Center
        LBItemFormat.LineAlignment = StringAlignment.Center
        If (e.State And DrawItemState.Selected) <> 0 Then
            ' A selected row is drawn inverted: it gets a highlight fill, and its text is drawn in
            ' the list's own background colour.
            e.Graphics.FillRectangle(SystemBrushes.Highlight, e.Bounds)
            Using TextBrush As New SolidBrush(ListBox1.BackColor)
                e.Graphics.DrawString(CStr(ListBox1.Items(e.Index)), ListBox1.Font, TextBrush, e.Bounds, LBItemFormat)
            End Using
        Else
            ' An unselected row gets no background fill. Its text is drawn only while the row
            ' lacks focus, so a focused but unselected row shows no text.
            If (e.State And DrawItemState.Focus) = 0 Then
                Using TextBrush As New SolidBrush(ListBox1.ForeColor)
                    e.Graphics.DrawString(CStr(ListBox1.Items(e.Index)), ListBox1.Font, TextBrush, e.Bounds, LBItemFormat)
                End Using
            End If
        End If
        End Using

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

        ' DrawItem never erases unselected rows, so the whole list is invalidated to clear the old
        ' selection's highlight.
        ListBox1.Invalidate()
        RaiseEvent RestartTimeout()

    End Sub

    Private Sub EditControl_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged

        If Me.Visible Then
            If ListBox1.Visible = True Then
                ListBox1.Focus()
                ' The timer's Tick handler repaints the list once and then stops, giving a second,
                ' delayed repaint after the control appears.
                tmrInvalidateListBox.Start()
            Else
                If NumericUpDown1.Visible = True Then
                    NumericUpDown1.Select()
                    NumericUpDown1.Focus()
                Else
                    TextBox1.Focus()
                End If
            End If
        Else
            ' On hiding, pending window messages, such as repaints of what lay beneath, are
            ' processed before the handler returns.
            Windows.Forms.Application.DoEvents()
        End If

    End Sub

    Private Sub lklSet_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lklSet.LinkClicked

        If ListBox1.Visible = True Then
            ' The list sends only when an item is selected, and it sends the item's text. Enter
            ' and double-click instead pass the SelectedItem object itself.
            If ListBox1.SelectedItem IsNot Nothing Then RaiseEvent SetClick(ListBox1.SelectedItem.ToString)
        ElseIf NumericUpDown1.Visible = True Then
            ' The spinner's Decimal value is passed boxed, without the snapping that the Enter key
            ' applies.
            RaiseEvent SetClick(NumericUpDown1.Value)
        ElseIf TextBox1.Visible = True Then
            RaiseEvent SetClick(TextBox1.Text)
        End If

    End Sub

    Private Sub lklCancel_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lklCancel.LinkClicked

        RaiseEvent CancelClick()

    End Sub

    Event SetClick(ByVal newValue As Object)
    Event CancelClick()
    Event RestartTimeout()

    Private Sub tmrInvalidateListBox_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrInvalidateListBox.Tick

        ListBox1.Invalidate()
        tmrInvalidateListBox.Stop()

    End Sub

    Private Sub ListBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBox1.KeyDown

        ' Keys other than Enter, Up, Down and Escape are suppressed, so they never reach the list or its
        ' KeyPress handler.
        If e.KeyValue <> Keys.Enter And e.KeyValue <> Keys.Down And e.KeyValue <> Keys.Up And e.KeyValue <> Keys.Escape Then e.SuppressKeyPress = True

    End Sub

    Private Sub ListBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox1.KeyPress

        ' Asc gives the character code, and 27 is the Escape character.
        Dim KeyPressed As Integer = Asc(e.KeyChar)

        If e.KeyChar = Microsoft.VisualBasic.vbCr Then ' Enter key
            RaiseEvent SetClick(ListBox1.SelectedItem)
        ElseIf KeyPressed = 27 Then ' Escape key
            RaiseEvent CancelClick()
        End If

    End Sub

    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick

        RaiseEvent SetClick(ListBox1.SelectedItem)

    End Sub

    Private Sub NumericUpDown1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown1.Click
        ' Only clicks and key presses on the spinner restart the timeout, not its arrow-key value
        ' changes alone.
        RaiseEvent RestartTimeout()
    End Sub

    Private Sub NumericUpDown1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NumericUpDown1.KeyPress

        RaiseEvent RestartTimeout()
        Dim KeyPressed As Integer = Asc(e.KeyChar)
        If e.KeyChar = Microsoft.VisualBasic.vbCr Then ' Enter key
            ' This counts how many increments the typed value lies above Minimum. With Minimum 0,
            ' Increment 0.5 and Value 1.3, the count is 2.6.
            Dim Compensation As Double = (NumericUpDown1.Value - NumericUpDown1.Minimum) / NumericUpDown1.Increment
            Dim CompensationDecimal As Decimal
            If Math.Floor(CDec(Compensation)) <> Compensation Then
                ' A fractional count is rounded to whole steps using Math.Round's default banker's
                ' rounding, so 2.6 becomes 3 (giving 1.5) and 2.5 becomes 2.
                CompensationDecimal = Math.Round(Compensation, 0)
                Compensation = NumericUpDown1.Minimum + CompensationDecimal * NumericUpDown1.Increment
            Else
                ' A value already on a step is sent unchanged.
                Compensation = NumericUpDown1.Value
            End If
            RaiseEvent SetClick(Compensation)
        ElseIf KeyPressed = 27 Then ' Escape key
            RaiseEvent CancelClick()
        End If

    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress

        ' Every key press, including Enter and Escape, restarts the timeout before it is handled.
        RaiseEvent RestartTimeout()
        Dim KeyPressed As Integer = Asc(e.KeyChar)
        If e.KeyChar = Microsoft.VisualBasic.vbCr Then ' Enter key
            ' The text is sent exactly as typed, with no trimming or validation.
            RaiseEvent SetClick(TextBox1.Text)
        ElseIf KeyPressed = 27 Then ' Escape key
            RaiseEvent CancelClick()
        End If

    End Sub

End Class
