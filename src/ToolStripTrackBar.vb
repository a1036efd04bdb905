''' <summary>
''' A TrackBar hosted in a tool strip or drop-down.
''' </summary>
<System.Windows.Forms.Design.ToolStripItemDesignerAvailability(System.Windows.Forms.Design.ToolStripItemDesignerAvailability.ToolStrip Or System.Windows.Forms.Design.ToolStripItemDesignerAvailability.ContextMenuStrip)>
Public Class ToolStripTrackBar
    Inherits ToolStripControlHost

    ''' <summary>
    ''' The slider's own MouseUp, raised here as not every runtime passes it on to the host.
    ''' </summary>
    Public Shadows Event MouseUp As MouseEventHandler

    Public Sub New()
        ' AutoSize is off, so the host item's size sets the slider's height. TickStyle None draws
        ' no tick marks.
        MyBase.New(New TrackBar With {.AutoSize = False, .TickStyle = TickStyle.None})
        ' Re-raises the slider's MouseUp with the host item as sender, so handlers get the
        ' ToolStripTrackBar rather than the inner TrackBar.
        AddHandler Control.MouseUp, Sub(sender, e) RaiseEvent MouseUp(Me, e)
    End Sub

    Public ReadOnly Property TrackBar As TrackBar
        Get
            ' Returns the TrackBar passed to the base constructor.
            Return CType(Control, TrackBar)
        End Get
    End Property

    ''' <summary>
    ''' These properties keep no state of their own and forward to the TrackBar, so its range rules
    ''' apply unchanged.
    ''' </summary>
    Public Property Minimum As Integer
        Get
            Return TrackBar.Minimum
        End Get
        Set(value As Integer)
            TrackBar.Minimum = value
        End Set
    End Property

    Public Property Maximum As Integer
        Get
            Return TrackBar.Maximum
        End Get
        Set(value As Integer)
            TrackBar.Maximum = value
        End Set
    End Property

    Public Property Value As Integer
        Get
            Return TrackBar.Value
        End Get
        Set(value As Integer)
            ' TrackBar rejects a value outside Minimum..Maximum, so set the range before Value.
            TrackBar.Value = value
        End Set
    End Property

    Public Property SmallChange As Integer
        Get
            Return TrackBar.SmallChange
        End Get
        Set(value As Integer)
            TrackBar.SmallChange = value
        End Set
    End Property

    Public Property LargeChange As Integer
        Get
            Return TrackBar.LargeChange
        End Get
        Set(value As Integer)
            ' LargeChange is the step for page moves such as PageUp/PageDown or a click on the
            ' track. SmallChange is the arrow-key step.
            TrackBar.LargeChange = value
        End Set
    End Property

End Class
