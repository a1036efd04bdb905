' A WinForms user control that draws one switch port as a port panel, a connecting line and an
' interface panel, with labels for PVID, QoS, frame limiters and static MACs. Property setters
' push each value into its child control and raise ParameterChanged only when the value actually
' differs, while the two observable collections raise it on every change. A left mouse-up on the
' interface panel toggles selection, and a click elsewhere or Escape clears it; both raise
' SelectionChanged. Hover highlighting is cleared by Timer1 polling the cursor position, and
' Splitted mirrors the layout and sets the right-line geometry that Paint draws.
Imports System.Collections.ObjectModel

Public Class Unm4IpSwitchPort
    Public Enum Unm4PortType
        RJ45
        MODEM
    End Enum
    Enum Unm4PortStatus
        Up
        Down
        DownError
    End Enum
    Enum Unm4PortMode
        Access
        Trunk
    End Enum

#Region "Members"
    Private _Splitted As Boolean = False
    Private _PortType As Unm4PortType = Unm4PortType.RJ45
    Private _PortStatus As Unm4PortStatus = Unm4PortStatus.Down
    Private _Selected As Boolean = False 'Is the port selected (ie clicked once on it)
    ''' <summary>
    ''' Hover state. Together with _Selected it decides the interface panel colours in SetBackColor,
    ''' and Timer1, mouse-up and the settings click clear it.
    ''' </summary>
    Private IsMouseOver As Boolean = False
    ''' <summary>
    ''' Both this and RightLineWidth are set only by the Splitted setter, so until then they stay 0
    ''' and Paint draws a zero-length line.
    ''' </summary>
    Private RightLineLeft As Integer 'Left position for the line to the right of the port
    Private RightLineWidth As Integer 'Width of the right line
    ''' <summary>
    ''' Paint uses this width and the colour below only while selected; an unselected port draws a
    ''' 1px line in shpLeftLine's border colour.
    ''' </summary>
    Const CONNECTING_PEN_WIDTH As Single = 2.1
    Private CONNECTING_PEN_COLOR As Color = Color.White
#End Region

#Region "Propreties"

    Public Property PortIndex As Integer

    ''' <summary>
    ''' No backing field: the name lives in pnlPort.Text.
    ''' </summary>
    Public Property PortName As String
        Get
            Return pnlPort.Text
        End Get
        Set(value As String)
            pnlPort.Text = value
        End Set
    End Property
    Public Property PortType As Unm4PortType
        Get
            Return _PortType
        End Get
        Set(value As Unm4PortType)
            _PortType = value
        End Set
    End Property
    Public Property Splitted As Boolean
        Get
            Return _Splitted
        End Get
        Set(value As Boolean)
            _Splitted = value

            'If set before InitializeComponents
            If pnlPort IsNot Nothing Then
                If _Splitted = False Then
                    pnlPort.Left = -1
                    shpLeftLine.Left = pnlPort.Right
                    pnlInterface.Left = shpLeftLine.Right
                    RightLineLeft = pnlInterface.Right
                    RightLineWidth = Me.Width - pnlInterface.Right + 1
                    lblStaticMacAddresses.Left = pnlInterface.Right + 3
                Else
                    RightLineLeft = -1

                    lblStaticMacAddresses.Left = 3

                    ' Mirrored layout with the same sizes: interface Left = 200-40-1-20-60+2 = 81,
                    ' so the drawn line runs from -1 across 81px to 80, shpLeftLine sits at 141
                    ' and pnlPort at 161.
                    pnlInterface.Left = Me.Width - pnlPort.Width - 1 - shpLeftLine.Width - pnlInterface.Width + 2
                    RightLineWidth = pnlInterface.Left
                    shpLeftLine.Left = pnlInterface.Right
                    pnlPort.Left = shpLeftLine.Right
                End If

                ' In both layouts the settings button sits 2px inside the interface panel's left
                ' edge.
                sbtSettings.Left = pnlInterface.Left + 2

            End If
        End Set
    End Property

    Public Property Selected As Boolean
        Get
            Return _Selected
        End Get
        Set(value As Boolean)
            ' The early exit means redundant Selected = False calls from click handlers raise no
            ' SelectionChanged and cause no repaint.
            If value = _Selected Then Exit Property
            _Selected = value
            SetBackColor()

            RaiseEvent SelectionChanged(Me)
        End Set
    End Property

    Public Event SelectionChanged(ByVal sender As Unm4IpSwitchPort)

    Private _PortMode As String
    ''' <summary>
    ''' Gets or sets the port Mode. Also available: PortModeEnum, PortModeInUse
    ''' </summary>
    Public Property PortMode As String
        Get
            Return _PortMode
        End Get
        Set(value As String)
            ' Null or empty input is ignored and the previous mode is kept.
            If String.IsNullOrEmpty(Value) Then Exit Property

            Dim valueChanged = Value <> _PortMode

            _PortMode = value
            ' The display is uppercased but the stored value is kept as given;
            ' SetQosPriorityVisible compares it against lowercase "trunk".
            pnlPortMode.Text = value.ToUpper
            SetQosPriorityVisible()

            If valueChanged Then RaiseEvent ParameterChanged(Me)
        End Set

    End Property

    Public Property PVID As Integer
        Get
            ' The value is held only as label text and relies on implicit conversion; the
            ' constructor's "0" keeps this convertible before the first set.
            Return lblPVID.Text
        End Get
        Set(Value As Integer)
            Dim valueChanged = Value <> lblPVID.Text

            lblPVID.Text = value
            If valueChanged Then
                lblPVID.Invalidate()
                RaiseEvent ParameterChanged(Me)
            End If

        End Set
    End Property

    Private _QosType As String
    Public Property QosType As String
        Get
            Return _QosType
        End Get
        Set(value As String)
            If String.IsNullOrEmpty(Value) Then Exit Property

            Dim valueChanged = Value <> _QosType
            _QosType = value
            ' Only these lowercase keys update the label; any other value is still stored, but the
            ' previous label text stays.
            Select Case value
                Case "pcp" : pnlQosStatus.Text = "PCP"
                Case "dscp" : pnlQosStatus.Text = "DSCP TOS"
                Case "ethertype" : pnlQosStatus.Text = "Ethertype"
            End Select
            SetQosPriorityVisible()

            If valueChanged Then
                ' The whole control is invalidated here, not just the QoS panel.
                Me.Invalidate()
                RaiseEvent ParameterChanged(Me)
            End If

        End Set
    End Property

    Private _PCP As Byte
    Public Property PCP As Byte
        Get
            Return _PCP
        End Get
        Set(value As Byte)
            Dim valueChanged = Value <> _PCP
            _PCP = value
            ' The priority panel is shown only when SetQosPriorityVisible allows it (not trunk,
            ' not dscp).
            pnlQosPriority.Text = value
            If valueChanged Then
                pnlQosPriority.Invalidate()
                RaiseEvent ParameterChanged(Me)
            End If

        End Set
    End Property
    ''' <summary>
    ''' WithEvents wires the CollectionChanged handler below, so every add, remove or replace raises
    ''' ParameterChanged; the entries are not validated.
    ''' </summary>
    Private WithEvents _EthertypePriorityList As New ObservableCollection(Of KeyValuePair(Of Integer, Byte))
    Public ReadOnly Property EthertypePriorityList As ObservableCollection(Of KeyValuePair(Of Integer, Byte))
        Get
            Return _EthertypePriorityList
        End Get
    End Property

    Private _UnicastFrameLimit As UInt32
    Public Property UnicastFrameLimit As UInt32
        Get
            Return _UnicastFrameLimit
        End Get
        Set(value As UInt32)
            Dim valueChanged = Value <> _UnicastFrameLimit
            _UnicastFrameLimit = value
            ' Any nonzero limit shows the limiter green and zero shows it gray, so zero reads as
            ' no limit on screen.
            If value <> 0 Then
                pnlUncLimiter.BackColor = Color.GreenYellow
            Else
                pnlUncLimiter.BackColor = Color.Gainsboro
            End If
            If valueChanged Then
                pnlUncLimiter.Invalidate()
                RaiseEvent ParameterChanged(Me)
            End If

        End Set
    End Property

    Private _MulticastFrameLimit As UInt32
    Public Property MulticastFrameLimit As UInt32
        Get
            Return _MulticastFrameLimit
        End Get
        Set(value As UInt32)
            Dim valueChanged = Value <> _MulticastFrameLimit
            _MulticastFrameLimit = value
            If value <> 0 Then
                pnlMtcLimiter.BackColor = Color.GreenYellow
            Else
                pnlMtcLimiter.BackColor = Color.Gainsboro
            End If
            If valueChanged Then
                pnlMtcLimiter.Invalidate()
                RaiseEvent ParameterChanged(Me)
            End If

        End Set
    End Property
    Private _BroadcastFrameLimit As UInt32
    Public Property BroadcastFrameLimit As UInt32
        Get
            Return _BroadcastFrameLimit
        End Get
        Set(value As UInt32)
            Dim valueChanged = Value <> _BroadcastFrameLimit
            _BroadcastFrameLimit = value
            If value <> 0 Then
                pnlBdcLimiter.BackColor = Color.GreenYellow
            Else
                pnlBdcLimiter.BackColor = Color.Gainsboro
            End If
            If valueChanged Then
                pnlBdcLimiter.Invalidate()
                RaiseEvent ParameterChanged(Me)
            End If

        End Set
    End Property

    ''' <summary>
    ''' Each entry is expected as a bare MAC string; the CollectionChanged handler inserts the
    ''' colons for display.
    ''' </summary>
    Private WithEvents _StaticMACs As New ObservableCollection(Of String)
    Public ReadOnly Property StaticMACs As ObservableCollection(Of String)
        Get
            Return _StaticMACs
        End Get

    End Property
#End Region

#Region "Constructor"
    Public Sub New()
        InitializeComponent()

        ' These defaults are set before any handler can read the labels; PVID's getter needs
        ' numeric text.
        lblStaticMacAddresses.Text = ""
        lblPVID.Text = "0"

        'Handles clicks outside the border (ie. the blue line that you don't see) of the port
        AddHandler Me.Click, AddressOf AllControlsButInterfacePanel_Click
        ' Only direct children are wired. Every one except pnlInterface and sbtSettings forwards
        ' Click and mouse events to this control's own On* methods, and a click deselects the
        ' port.
        For Each ctrl As Control In Me.Controls
            If ctrl IsNot pnlInterface AndAlso ctrl IsNot sbtSettings Then AddHandler ctrl.Click, AddressOf AllControlsButInterfacePanel_Click
            If ctrl IsNot pnlInterface AndAlso ctrl IsNot sbtSettings Then AddHandler ctrl.MouseDown, AddressOf AllControlsButInterfacePanel_MouseDown
            If ctrl IsNot pnlInterface AndAlso ctrl IsNot sbtSettings Then AddHandler ctrl.MouseMove, AddressOf AllControlsButInterfacePanel_MouseMove
            If ctrl IsNot pnlInterface AndAlso ctrl IsNot sbtSettings Then AddHandler ctrl.MouseUp, AddressOf AllControlsButInterfacePanel_MouseUp
        Next

        'Key click on mouse up (ie selects the port)
        For Each ctrl As Control In pnlInterface.Controls
            ' Mouse-up on any child of the interface panel goes to the same handler, so clicking a
            ' label inside the panel also toggles selection.
            AddHandler ctrl.MouseUp, AddressOf pnlInterface_MouseUp
        Next

    End Sub
#End Region

#Region "Handlers"

    Private Sub _EthertypePriorityList_CollectionChanged(sender As Object, e As Specialized.NotifyCollectionChangedEventArgs) Handles _EthertypePriorityList.CollectionChanged
        RaiseEvent ParameterChanged(Me)
    End Sub
    Private Sub _StaticMACs_CollectionChanged(sender As Object, e As Specialized.NotifyCollectionChangedEventArgs) Handles _StaticMACs.CollectionChanged

        ' Count is used as a Boolean, so any nonzero count formats the list.
        If _StaticMACs.Count Then
            Dim tot As String = ""
            For Each mac As String In _StaticMACs
                ' Colons go in at offsets 2, 5, 8, 11, 14, each shifted by the previous insert:
                ' "001122334455" becomes "00:11:22:33:44:55". Strings shorter than 14 characters
                ' make Insert throw.
                For ii = 2 To 14 Step 3
                    mac = mac.Insert(ii, ":")
                Next
                tot &= mac & vbCrLf
            Next
            ' Drops the final vbCrLf; since Count is nonzero, at least one entry put it there.
            tot = tot.Substring(0, tot.Length - 2)

            lblStaticMacAddresses.Text = tot
            lblStaticMacAddresses.Visible = True
        Else
            lblStaticMacAddresses.Visible = False
        End If

        RaiseEvent ParameterChanged(Me)

    End Sub

#Region "Panel Interface"
    Private Sub pnlInterface_MouseEnter(sender As Object, e As EventArgs) Handles pnlInterface.MouseEnter
        ' A selected panel already shows the highlight colours, so hover changes nothing.
        If _Selected Then Exit Sub 'no-op

        IsMouseOver = True
        SetBackColor()
        ' The timer clears the hover once the cursor leaves the panel's rectangle, including exits
        ' through child controls.
        Timer1.Start()
    End Sub

    Private Sub pnlInterface_MouseLeave(sender As Object, e As EventArgs) Handles pnlInterface.MouseLeave
        Dim Location = pnlInterface.PointToClient(Cursor.Position)

        If Not pnlInterface.DisplayRectangle.Contains(Location) Then
            'Mouse left the Panel bounds
        Else
            'Ignore event when the mouse is over a control within the panel

        End If
    End Sub

    Private Sub pnlInterface_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pnlInterface.MouseUp


        ' Only the left button toggles. IsMouseOver is cleared first so a deselected port returns
        ' straight to the normal colours.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            IsMouseOver = False
            SetBackColor()
            Selected = Not _Selected

            ' Focus lets ProcessCmdKey receive Escape to deselect.
            If Selected Then Me.Focus()
        End If
    End Sub


#End Region

#Region "Handles Clicks"

#Region "pnlInterface controls"
    Private Sub sbtSettings_MouseEnter(sender As Object, e As EventArgs) Handles sbtSettings.MouseEnter
        'Don't turn the pnl back gray
        Timer1.Stop()
    End Sub
    Private Sub sbtSettings_MouseLeave(sender As Object, e As EventArgs) Handles sbtSettings.MouseLeave
        Timer1.Start()
    End Sub
    Private Sub sbtSettings_Click(sender As Object, e As EventArgs) Handles sbtSettings.Click
        ' Clears the hover and notifies the host; selection is unchanged.
        IsMouseOver = False
        SetBackColor()

        RaiseEvent SetButtonClick(Me)
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        'Turns the Interface Panel gray
        Dim location = pnlInterface.PointToClient(Cursor.Position)
        ' DisplayRectangle and the converted cursor position are both in pnlInterface client
        ' coordinates.
        If Not pnlInterface.DisplayRectangle.Contains(location) Then
            Timer1.Stop()
            IsMouseOver = False
            SetBackColor()
        End If
    End Sub
#End Region

    Private Sub AllControlsButInterfacePanel_Click(sender As Object, e As EventArgs)
        Selected = False
        ' Forwarding makes a child click look like a click on this control; when sender is Me the
        ' event already came from OnClick, so it is not raised twice.
        If sender IsNot Me Then Me.OnClick(e)
    End Sub

    Private Sub AllControlsButInterfacePanel_MouseDown(sender As Object, e As MouseEventArgs)
        If Not sender Is Me Then Me.OnMouseDown(e)
    End Sub

    Private Sub AllControlsButInterfacePanel_MouseMove(sender As Object, e As MouseEventArgs)
        If Not sender Is Me Then Me.OnMouseMove(e)
    End Sub

    Private Sub AllControlsButInterfacePanel_MouseUp(sender As Object, e As MouseEventArgs)
        If Not sender Is Me Then Me.OnMouseUp(e)
    End Sub
#End Region
#End Region

#Region "Paint"
    ''' <summary>
    ''' Only the right-hand line is drawn here, at shpLeftLine's Top so the two line segments meet
    ''' at the same height.
    ''' </summary>
    Private Sub Unm4Port_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        'Draw right line

        Dim g = e.Graphics
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

        Dim Pen As Pen
        If Not _Selected Then
            Pen = New Pen(Me.shpLeftLine.BorderColor, 1.0F)
        Else
            Pen = New Pen(CONNECTING_PEN_COLOR, CONNECTING_PEN_WIDTH)
        End If

        g.DrawLine(Pen, RightLineLeft, Me.shpLeftLine.Top, RightLineLeft + RightLineWidth, Me.shpLeftLine.Top)

        ' A new pen is created on every paint, so it is disposed here.
        Pen.Dispose()
    End Sub

#End Region

#Region "Other functions"
    Protected Overrides Function ProcessCmdKey(ByRef msg As Windows.Forms.Message, keyData As Keys) As Boolean
        ' Escape deselects only while selected, and False lets normal key processing continue; any
        ' other key goes to the base class.
        If Selected AndAlso keyData = Keys.Escape Then
            Selected = False
            Return False
        End If

        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub SetBackColor()
        If Not _Selected AndAlso Not IsMouseOver Then
            Me.pnlInterface.BorderColor = SystemColors.WindowText
            Me.pnlInterface.BackColor = Color.Aquamarine
        Else
            Me.pnlInterface.BorderColor = Color.DimGray
            Me.pnlInterface.BackColor = Color.FromArgb(245, 255, 232)
        End If

        ' The settings button is visible only while selected.
        Me.sbtSettings.Visible = _Selected

        ' Invalidate repaints the right line with the pen that matches the new selection state.
        Me.Invalidate()
    End Sub

    Private Sub SetQosPriorityVisible()
        ' Before either value is set, both are Nothing, which VB compares as an empty string, so
        ' the priority panel starts out visible.
        pnlQosPriority.Visible = _PortMode <> "trunk" AndAlso _QosType <> "dscp"
    End Sub
#End Region


    ''' <summary>
    ''' Raised when the settings button inside the interface panel is clicked.
    ''' </summary>
    Public Event SetButtonClick(sender As Unm4IpSwitchPort)

    ''' <summary>
    ''' Raised by each setting setter on a real change and by both collections on any change.
    ''' </summary>
    Public Event ParameterChanged(sender As Unm4IpSwitchPort)

End Class
