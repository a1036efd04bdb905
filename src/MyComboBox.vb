' Paints its own text, combo button and border while hosting an invisible real ComboBox that holds
' the items, selection and drop-down list. A mouse press inside the button area sets ComboPressed
' and invalidates it, and the following OnPaint opens the hidden combo's drop-down. When the list
' closes, the flag clears and the button repaints flat. Selection changes copy the chosen item
' into Text, repaint, and re-raise the events with this control as sender.
Imports System.ComponentModel

<DefaultEvent("SelectedIndexChanged")> _
Public Class MyComboBox
    Inherits Control

    Friend WithEvents ComboBox1 As New ComboBox
    Private ComboRect As Rectangle
    Private ComboPressed As Boolean

    ''' <summary>
    ''' The inner ComboBox fills the control but stays hidden. Calling OnResize computes ComboRect
    ''' before the first paint.
    ''' </summary>
    Public Sub New()
        SuspendLayout()
        ComboBox1.FormattingEnabled = True
        ComboBox1.Location = New Point(0, -6)
        ComboBox1.Dock = DockStyle.Fill
        ComboBox1.Name = "ComboBox1"
        ComboBox1.TabStop = False
        ComboBox1.Visible = False
        Controls.Add(ComboBox1)
        BackColor = SystemColors.Window
        ResumeLayout(False)
        OnResize(EventArgs.Empty)
    End Sub
    Protected Overrides ReadOnly Property DefaultSize As Size
        Get
            Return New Size(100, 15)
        End Get
    End Property


    ''' <summary>
    ''' Lets the designer edit items as strings and serialise the collection's contents.
    ''' </summary>
    <Editor("System.Windows.Forms.Design.StringCollectionEditor, System.Design", "System.Drawing.Design.UITypeEditor, System.Drawing"), DesignerSerializationVisibility(DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Items As ComboBox.ObjectCollection
        Get
            Return ComboBox1.Items
        End Get
    End Property


    Public Property SelectedIndex As Integer
        Get
            Return ComboBox1.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            ComboBox1.SelectedIndex = value
        End Set
    End Property

    Public Property SelectedItem As Object
        Get
            Return ComboBox1.SelectedItem
        End Get
        Set(ByVal value As Object)
            ComboBox1.SelectedItem = value
        End Set
    End Property

    ''' <summary>
    ''' Hidden from the property browser.
    ''' </summary>
    <Browsable(False)> _
    Public Property SelectionLength As Integer
        Get
            Return ComboBox1.SelectionLength
        End Get
        Set(value As Integer)
            ComboBox1.SelectionLength = value
        End Set
    End Property


    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        MyBase.OnResize(e)
        ' The button is a square of side Height at the right edge, reaching 2 pixels above the
        ' top; at the default 100x15 this is (85, -2, 15, 17).
        ComboRect = New Rectangle(Width - Height, -2, Height, Height + 2)
        ComboBox1.Width = Width
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Using sf As StringFormat = New StringFormat, br As New SolidBrush(Me.ForeColor)
            sf.Alignment = StringAlignment.Center
            sf.LineAlignment = StringAlignment.Center
            ' Text is centred in the area left of the button.
            e.Graphics.DrawString(Me.Text, Me.Font, br, New Rectangle(0, 0, Width - Height, Height), sf)
        End Using
        ControlPaint.DrawComboButton(e.Graphics, ComboRect, IIf(ComboPressed, ButtonState.Pushed, ButtonState.Flat))
        ControlPaint.DrawBorder(e.Graphics, Me.ClientRectangle, SystemColors.WindowFrame, ButtonBorderStyle.Solid)
        ' Opening the list here depends on OnMouseDown having set the flag and invalidated the
        ' button.
        If ComboPressed Then ComboBox1.DroppedDown = True

    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        ' Presses outside the button area do nothing.
        If ComboRect.Contains(e.Location) Then

            ComboPressed = True
            Invalidate(ComboRect)
        End If
    End Sub

    Private Sub ComboBox1_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox1.DropDownClosed
        ComboPressed = False
        Invalidate(ComboRect)

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Text mirrors the selected item, and Invalidate redraws it.
        Text = ComboBox1.SelectedItem
        Invalidate()
        RaiseEvent SelectedIndexChanged(Me, e)
    End Sub

    Public Event SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    Private Sub ComboBox1_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox1.SelectedValueChanged
        ' Re-raised with Me as sender, so handlers see this control rather than the inner combo.
        RaiseEvent SelectedValueChanged(Me, e)
    End Sub

    Public Event SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
End Class
