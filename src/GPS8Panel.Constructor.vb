Partial Public Class GPS8Panel
    Inherits MiveTro.GraphicPanel

#Region "Declarations"

#Region "Input / Output variables"

    ''' <summary>
    ''' Both lists start empty rather than Nothing, so items can be added without a null check.
    ''' </summary>
    Private OutputPortNames As New List(Of String)
    Private InputPortNames As New List(Of String)

#End Region

#End Region

    ''' <summary>
    ''' Used when no slot panel is given; unlike the other constructor it does not call
    ''' DoubleBufferControls.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        InitializePanel()

    End Sub

    Public Sub New(ByVal parent As SlotPanel)

        ' Visual Basic requires the base constructor call to be the first statement, so the base
        ' panel gets the parent before any control is built.
        MyBase.New(parent)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        InitializePanel()

        ' Runs after InitializeComponent and InitializePanel so that the child controls exist when
        ' they are double-buffered.
        DoubleBufferControls(Me)

    End Sub

    Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return MyBase.ReadOnly
        End Get
        Set(ByVal value As Boolean)
            ' The base flag is stored before the buttons change, so the getter already reports the
            ' new state while they are updated.
            MyBase.ReadOnly = value
            ' Only these three set buttons follow the flag; sbtATD and the other controls are not
            ' changed here.
            Me.sbt1PPS.Enabled = Not value
            Me.sbtAuto.Enabled = Not value
            Me.sbtGpsReceiver.Enabled = Not value
        End Set
    End Property

End Class
