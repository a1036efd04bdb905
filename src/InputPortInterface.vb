''' <summary>
''' Wraps a port row whose text properties read and write the child controls pnlPort, pnlInterface
''' and pnlVC directly, with only the ReadOnly flag kept in a field. Clicking sbtSet raises SetClick
''' with this control as sender.
''' </summary>
Public Class InputPortInterface

    Private _ReadOnly As Boolean = False

    Public Property [ReadOnly] As Boolean
        Set(ByVal value As Boolean)
            Me._ReadOnly = value
            ' While read-only, the Set button is disabled, so SetClick cannot be raised from it.
            Me.sbtSet.Enabled = Not value
        End Set
        Get
            Return Me._ReadOnly
        End Get
    End Property

    Public Property PortName As String
        Set(ByVal value As String)
            Me.pnlPort.Text = value
        End Set
        Get
            Return Me.pnlPort.Text
        End Get
    End Property

    Public Property InterfaceName As String
        Set(ByVal value As String)
            Me.pnlInterface.Text = value
        End Set
        Get
            Return Me.pnlInterface.Text
        End Get
    End Property

    Public Property VCVisible As Boolean
        Set(value As Boolean)
            ' A control whose Name contains "Tx" gets pnlVC moved to the left edge and anchored
            ' left on every set.
            If Me.Name.Contains("Tx") Then
                Me.pnlVC.Left = 4
                Me.pnlVC.Anchor = AnchorStyles.Left
            End If
            Me.pnlVC.Visible = value
            ' Hiding also clears the VC text, so VCText reads empty afterwards.
            If Not value Then Me.pnlVC.Text = ""
        End Set
        Get
            Return Me.pnlVC.Visible
        End Get
    End Property

    Public Property VCText As String
        Set(value As String)
            Me.pnlVC.Text = value
        End Set
        Get
            Return Me.pnlVC.Text
        End Get
    End Property

    ''' <summary>
    ''' Shadows the base Enabled and changes only pnlInterface.
    ''' </summary>
    Public Shadows Property Enabled As Boolean
        Set(ByVal value As Boolean)
            Me.pnlInterface.Enabled = value
        End Set
        Get
            Return Me.pnlInterface.Enabled
        End Get
    End Property

    Private Sub sbtSet_Click(sender As Object, e As EventArgs) Handles sbtSet.Click
        RaiseEvent SetClick(Me)
    End Sub

    Public Event SetClick(ByVal sender As InputPortInterface)

End Class
