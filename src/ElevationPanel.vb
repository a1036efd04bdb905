''' <summary>
''' Forwards visibility and elevation data to the ElevationProfileControl1 child, whose SetValues
''' rescales the profile and repaints it.
''' </summary>
Public Class ElevationPanel
    Public Property ProfileVisible As Boolean
        Get
            Return ElevationProfileControl1.Visible
        End Get
        Set(value As Boolean)
            ElevationProfileControl1.Visible = value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()


    End Sub

    Public Sub SetPanel(ElevProf() As Short, LocalElev As Short, RemoteElev As Short)
        ElevationProfileControl1.SetValues(ElevProf, LocalElev, RemoteElev)
    End Sub
End Class
