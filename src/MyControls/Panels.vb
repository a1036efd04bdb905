Namespace Global.MyControls

    ''' <summary>
    ''' A panel that paints no background, so the controls beneath it stay visible and whatever
    ''' its Paint handlers draw (links, lines) lies over them.
    ''' </summary>
    Public Class TransparentPanel
        Inherits Panel

        Public Property TextAlign() As ContentAlignment = ContentAlignment.MiddleCenter

        Protected Overrides ReadOnly Property CreateParams() As CreateParams
            Get
                Dim cp As CreateParams = MyBase.CreateParams
                cp.ExStyle = cp.ExStyle Or &H20 ' WS_EX_TRANSPARENT
                Return cp
            End Get
        End Property

        Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
            ' Nothing: the parent and the siblings beneath show through. Under Mono nothing shows through
            ' a child window, so the parent's colour at least clears what was drawn before.
            If Type.GetType("Mono.Runtime") IsNot Nothing Then MyBase.OnPaintBackground(e)
        End Sub

        Protected Overrides Sub OnMove(ByVal e As EventArgs)
            MyBase.OnMove(e)
            If Me.Parent IsNot Nothing Then Me.Parent.Invalidate(Me.Bounds, True)
        End Sub

    End Class

    ''' <summary>
    ''' Stacks PanelCount layers in one place: a child whose Tag holds a layer number shows only
    ''' while SelectedIndex is that number; children without a number always show.
    ''' </summary>
    Public Class ZPanel
        Inherits Panel

        Private _PanelCount As Integer = 1
        Private _SelectedIndex As Integer = 0

        Public Property PanelCount() As Integer
            Get
                Return _PanelCount
            End Get
            Set(ByVal value As Integer)
                _PanelCount = Math.Max(1, value)
                If _SelectedIndex >= _PanelCount Then SelectedIndex = _PanelCount - 1
            End Set
        End Property

        Public Property SelectedIndex() As Integer
            Get
                Return _SelectedIndex
            End Get
            Set(ByVal value As Integer)
                _SelectedIndex = Math.Max(0, Math.Min(_PanelCount - 1, value))
                For Each c As Control In Me.Controls
                    ShowLayer(c)
                Next
            End Set
        End Property

        Private Sub ShowLayer(ByVal c As Control)
            Dim layer As Integer
            If c.Tag IsNot Nothing AndAlso Integer.TryParse(c.Tag.ToString, layer) Then c.Visible = (layer = _SelectedIndex)
        End Sub

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            ShowLayer(e.Control)
        End Sub

    End Class

End Namespace
