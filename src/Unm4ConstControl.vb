''' <summary>
''' A panel grid that shows constellation orders: each child panel stands for the order written in
''' its name after the first three characters, and SetControl recolors every panel from the current
''' settings. Panels outside the minimum–maximum range turn grey, the panel matching the current
''' constellation is highlighted, and the rest stay neutral. Each property setter reruns SetControl,
''' so the colors follow every change.
''' </summary>
Public Class Unm4ConstControl
    Private _MinConstOrder As Integer = 4
    Public Property MinConstOrder() As Integer
        Get
            Return _MinConstOrder
        End Get
        Set(ByVal Value As Integer)
            _MinConstOrder = Value
            SetControl()
        End Set
    End Property

    Private _MaxConstOrder As Integer = 1024
    Public Property MaxConstOrder() As Integer
        Get
            Return _MaxConstOrder
        End Get
        Set(ByVal Value As Integer)
            _MaxConstOrder = Value
            SetControl()
        End Set
    End Property

    Private _CurrentConst As String = Nothing
    Public Property CurrentConst() As String
        Get
            Return _CurrentConst
        End Get
        Set(ByVal Value As String)
            _CurrentConst = Value
            SetControl()
        End Set
    End Property

    ''' <summary>
    ''' A null or empty constellation gives -1, which no panel matches. "QPSK" maps to 4. Otherwise
    ''' the text before the first space is used, so "64 QAM" gives 64.
    ''' </summary>
    Private ReadOnly Property CurrentConstOrder() As Integer
        Get
            If String.IsNullOrEmpty(_CurrentConst) Then
                Return -1
            ElseIf _CurrentConst = "QPSK" Then
                Return 4
            Else
                Return CType(_CurrentConst.Split(" "c)(0), Integer)
            End If
        End Get
    End Property

    Private Sub SetControl()
        For Each pnl As MyControls.MyPanel In Me.Controls
            ' Drops the first three characters of the name, so a name ending in "256" after a
            ' three-character prefix gives 256.
            Dim ConstOrder As Integer = CType(pnl.Name.Substring(3), Integer)
            ' The range test runs first, so an out-of-range panel stays grey even when it matches
            ' the current constellation.
            If ConstOrder < _MinConstOrder OrElse ConstOrder > _MaxConstOrder Then
                pnl.BackColor = Color.Silver
                pnl.ForeColor = Color.FromArgb(149, 131, 161)
            ElseIf ConstOrder = CurrentConstOrder Then
                pnl.BackColor = Color.GreenYellow
                pnl.ForeColor = Color.FromArgb(49, 0, 84)
            Else
                pnl.BackColor = Color.FromArgb(230, 230, 230)
                pnl.ForeColor = Color.Indigo
            End If
        Next
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub
End Class
