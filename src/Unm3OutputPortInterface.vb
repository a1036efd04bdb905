''' <summary>
''' Shows a port's name and stream type in panels, and can show or hide a mode panel and a set
''' button. Pressing the set button raises ModeSetClick with this control as the sender.
''' </summary>
Public Class Unm3OutputPortInterface

  Private _BtsEnable As Boolean? = Nothing
  Public Property BtsEnable() As Boolean
    Get
      ' Until the setter has run, the value comes from pnlMode's current visibility.
      If _BtsEnable.HasValue Then Return _BtsEnable.Value
      Return pnlMode.Visible
    End Get
    Set(ByVal value As Boolean)
      _BtsEnable = value
      pnlMode.Visible = value
      sbtSet.Visible = value
      _ShapeControl12.Visible = value
      If value = True Then
        ' The width comes from the control's width at the moment of setting. For example, a Width
        ' of 214 gives 10 here and 70 in the Else branch, and it is not recomputed on resize.
        _ShapeControl11.Width = CInt(Me.Width / 21.4)
      Else
        _ShapeControl11.Width = CInt(Me.Width / 3.057142857142857)
      End If
    End Set
  End Property

  Public Property StreamType() As String
      Get
          Return pnlStreamType.Text
      End Get

      Set(ByVal value As String)
          pnlStreamType.Text = value
      End Set
  End Property

  Public Sub New()

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

  End Sub


#Region "ReadOnlyStuff"
  Dim _ReadOnly As Boolean = False
  Property [ReadOnly]() As Boolean
    Get
      Return _ReadOnly
    End Get
    Set(ByVal value As Boolean)
      _ReadOnly = value
       ' Only the set button is disabled; the properties can still be changed.
       sbtSet.Enabled = Not value
    End Set
  End Property
#End Region

  Property InterfaceName() As String
    Get
      Return pnlPort.Text
    End Get
    Set(ByVal value As String)
      pnlPort.Text = value
    End Set
  End Property

  Private Sub sbtSet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sbtSet.Click
    RaiseEvent ModeSetClick(Me)
  End Sub

  Public Event ModeSetClick(ByVal sender As Unm3OutputPortInterface)


End Class
