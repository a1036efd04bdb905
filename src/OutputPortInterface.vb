''' <summary>
''' Exposes the text, visibility and enabled state of a port row's panels as properties. Clicks on
''' the set button are forwarded as SetClick carrying this instance, so a host handling several rows
''' can tell which one was clicked.
''' </summary>
Public Class OutputPortInterface

    Private _ReadOnly As Boolean = False

    Public Property [ReadOnly]() As Boolean
        Get
            Return _ReadOnly
        End Get
        Set(ByVal value As Boolean)
            _ReadOnly = value
            ' Keeping the button in step with the flag means a read-only instance cannot raise
            ' SetClick through user clicks.
            sbtSet.Enabled = Not value
        End Set
    End Property

    Public Property PortName() As String
        Get
            Return pnlPort.Text
        End Get
        Set(ByVal value As String)
            pnlPort.Text = value
        End Set
    End Property

    Private _InterfaceName As String


    Public Property InterfaceName() As String
        Get
            Return _InterfaceName
        End Get
        Set(ByVal value As String)
            _InterfaceName = value
            pnlInterface.Text = value
        End Set
    End Property
    Public Property VCVisible() As Boolean
        Get
            Return pnlVC.Visible
        End Get
        Set(ByVal value As Boolean)
            pnlVC.Visible = value
            ' Hiding clears the text, so VCText reads empty after VCVisible is set to False, and
            ' stays empty even if the panel is shown again.
            If value = False Then pnlVC.Text = ""
        End Set
    End Property
    Public Property VCText() As String
        Get
            Return pnlVC.Text
        End Get
        Set(ByVal value As String)
            pnlVC.Text = value
        End Set
    End Property
    Public Property Enabled() As Boolean
        Get
            Return pnlInterface.Enabled
        End Get
        Set(ByVal value As Boolean)
            ' Only pnlInterface is toggled; the port and VC panels and sbtSet keep their own
            ' state.
            pnlInterface.Enabled = value
        End Set
    End Property

    Private Sub sbtSet_Click(sender As Object, e As EventArgs) Handles sbtSet.Click
        RaiseEvent SetClick(Me)
    End Sub

    Public Event SetClick(sender As OutputPortInterface)
End Class
