' Runs one board's panel: buttons that open setting panels, a router area where output ports are
' wired to input ports with the mouse, and a refresh that shows the board's values.
' InitializePanel records every port's name and attaches the mouse handlers. Clicking an output
' starts connecting mode, in which a rubber-band line follows the mouse until a click elsewhere
' cancels it. Each paint of the router area starts a one-shot timer that redraws the links from
' each input port's ConnectionFrom name. SetSystem reads the board and passes the ports and PLP
' combos to DTX2T2Panel.ShowBoard, with internal set so that the control changes it makes raise no
' set.
Imports MyClasses.Entity
Imports MyClasses.MathClass
Imports MyClasses
Imports MyClasses.Mainframe
Imports MyClasses.Mainframe.Board
Imports EMP.RemoteSystem.Mainframe

Partial Public Class DTX2T2PanelRev11
    Inherits GraphicPanel

#Region "ROUTER - Panel drawning"

    ''' <summary>
    ''' Filled once by InitializePanel in the order of pnlRouter.Controls; used to find the output a
    ''' ConnectionFrom names, and passed to ShowBoard.
    ''' </summary>
    Private OutputPortNames As New List(Of String)
    Private InputPortNames As New List(Of String)
#End Region

    ''' <summary>
    ''' True until the first SetSystem has passed it to ShowBoard, then false for every later
    ''' refresh.
    ''' </summary>
    Private firstTime As Boolean = True

    Public Sub New(ByVal parent As SlotPanel)
        MyBase.New(parent)
        ' Starts false so that user changes raise sets; SetSystem sets it to true only while it
        ' writes board values into the controls.
        internal = False
        ' This call is required by Windows® Form Designer.
        InitializeComponent()
        ' Add any initialization after the Initialize Component() call.
        Me.InitializePanel()
        DoubleBufferControls(Me)

    End Sub


    ''' <summary>
    ''' The buttons and the eight port interfaces follow the flag here, while the router port
    ''' handlers check MyBase.ReadOnly themselves on each event.
    ''' </summary>
    Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return MyBase.ReadOnly
        End Get
        Set(ByVal value As Boolean)
            MyBase.ReadOnly = value
            sbtModIn.Enabled = Not value
            sbtModulator.Enabled = Not value
            sbtBaseProfile.Enabled = Not value
            sbtSFN.Enabled = Not value
            sbtRfPart.Enabled = Not value
            sbtPrecorrector.Enabled = Not value
            sbtGPS.Enabled = Not value


            Sfp1InputPortInterface.ReadOnly = value
            Sfp2InputPortInterface.ReadOnly = value
            Int1InputPortInterface.ReadOnly = value
            Int2InputPortInterface.ReadOnly = value
            Sfp1OutputPortInterface.ReadOnly = value
            Sfp2OutputPortInterface.ReadOnly = value
            Int1OutputPortInterface.ReadOnly = value
            Int2OutputPortInterface.ReadOnly = value
        End Set
    End Property

    Private Sub sbtModIn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sbtModIn.Click
        MyBase.ShowSetPanel("Mod In", "Mod In", Nothing)
    End Sub

    Private Sub sbtModulator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtModulator.Click
        ShowSetPanel("Modulator", "Modulator", New List(Of String) From {"BASE L1 PRE", "BASE PLP", "LITE L1 PRE", "LITE PLP"})
    End Sub

    Private Sub sbtBaseProfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtBaseProfile.Click
        ShowSetPanel("BASE PROFILE", New String() {"BASE L1 PRE", "BASE PLP"}, Nothing)
    End Sub

    Private Sub sbtSFN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtSFN.Click
        MyBase.ShowSetPanel("SFN", "SFN", Nothing)
    End Sub

    Private Sub sbtRfPart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtRfPart.Click
        ShowSetPanel("RF Part", New String() {"RF Settings"}, New List(Of String) From {"SFN", "NL Precorrector"})
    End Sub

    Private Sub sbtPrecorrector_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtPrecorrector.Click
        MyBase.ShowSetPanel("NL Precorrector", "NL Precorrector", Nothing)
    End Sub

    Private Sub sbtGPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtGPS.Click
        MyBase.ShowSetPanel("GPS", "GPS", Nothing)
    End Sub


#Region "ROUTER - Panel drawing"

    ''' <summary>
    ''' A connection already in progress is cancelled first, so its rubber-band line is erased.
    ''' Remote menu acquisition stays stopped until EscapeConnecting starts it again. The port's
    ''' colour is kept in tempColor for the reversible line.
    ''' </summary>
    Private Sub OutputPort_PortClick(ByVal sender As OutputPort)
        If MyBase.ReadOnly Then Exit Sub
        If Connecting Then EscapeConnecting()
        ParentSlotPanel.ParentManager.StopRemoteMenuAcquisition()
        sender.PortColored = True
        Me.tempColor = sender.PortColor
        ConnectingOutput = sender
        Connecting = True

    End Sub


    Private Sub InputPort_PortMouseEnter(ByVal sender As InputPort)
        If MyBase.ReadOnly Then Exit Sub
        ' Only a free input ("None" or "Dis") accepts a new link, and only if the output being
        ' dragged is in its ConnectableInputs; otherwise no line or tooltip appears.
        If Connecting AndAlso (sender.ConnectionFrom = "None" Or sender.ConnectionFrom = "Dis") Then

            If sender.ConnectableInputs.Contains(ConnectingOutput.PortName) Then 'Condition for the Splitter to avoid the connection with the purple -> white -> purple 
                DrawReversibleLine(sender.LinkPoint)
                sender.ShowToolTip("Click to make connection.")
                sender.PortCursor = Cursors.Hand
            End If
        ElseIf Connecting = False AndAlso
         ((sender.ConnectionFrom <> "None") AndAlso (sender.ConnectionFrom <> "Dis")) Then
            sender.ShowToolTip("Click to release connection.")
            sender.PortCursor = Cursors.Hand
        End If
    End Sub

    Private Sub InputPort_PortMouseLeave(ByVal sender As InputPort)
        If MyBase.ReadOnly Then Exit Sub
        sender.HideToolTip()
        sender.PortCursor = Cursors.Default
    End Sub

    Private Sub trPanel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trPanel.MouseMove
        ' The point is converted to screen coordinates because ControlPaint.DrawReversibleLine
        ' works in screen coordinates, as does each port's LinkPoint.
        If Connecting Then DrawReversibleLine(trPanel.PointToScreen(e.Location))
    End Sub

    Private Sub pnlRouter_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlRouter.MouseClick
        If Connecting Then EscapeConnecting()
    End Sub

    ''' <summary>
    ''' A click on the empty router area cancels the pending connection, the same as a click on
    ''' pnlRouter.
    ''' </summary>
    Private Sub trPanel_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trPanel.MouseClick
        If Connecting Then EscapeConnecting()
    End Sub

    Private Sub trPanel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles trPanel.Paint
        ' Drawing is left to the timer tick, after this paint pass. Lines drawn through
        ' CreateGraphics are not kept by the control, so every paint must trigger them again.
        tmrPaintConnections.Start()

    End Sub

    Private Sub tmrPaintConnections_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrPaintConnections.Tick
        ' Stopping the timer makes it one-shot, so several paints that come close together lead to
        ' a single redraw.
        tmrPaintConnections.Stop()
        If IsDisposed Then Exit Sub ' the panel's own timers outlive it: nothing disposes them
        Me.DrawRouterConnections()
    End Sub

    Private Sub DTX2T2PanelRev11_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If (Me.Width > Panel1.Width) Then
            ' Centres Panel1 horizontally; for example, Width 800 and Panel1 600 give Left 100. A
            ' narrower panel pins it to the left edge.
            Panel1.Left = (Me.Width - Panel1.Width) / 2
        Else
            Panel1.Left = 0
        End If
    End Sub

    Private Sub InitializePanel()
        ' Outputs are gathered in a first pass and inputs in a second; the name lists keep the
        ' order of the controls collection.
        For Each ctrl As Control In pnlRouter.Controls
            If (TypeOf ctrl Is OutputPort) Then
                Dim outPort As OutputPort = CType(ctrl, OutputPort)
                OutputPortNames.Add(outPort.PortName)
                AddHandler outPort.PortClick, AddressOf OutputPort_PortClick
            End If
        Next

        For Each ctrl As Control In pnlRouter.Controls
            If (TypeOf ctrl Is InputPort) Then
                Dim inPort As InputPort = CType(ctrl, InputPort)
                InputPortNames.Add(inPort.PortName)
                AddHandler inPort.PortMouseEnter, AddressOf InputPort_PortMouseEnter
                AddHandler inPort.PortMouseLeave, AddressOf InputPort_PortMouseLeave
                AddHandler inPort.PortMouseClick, AddressOf InputPort_PortMouseClick
            End If
        Next


        ' The four input interfaces share one SetClick handler, and the four output interfaces
        ' share another.
        AddHandler Sfp1InputPortInterface.SetClick, AddressOf InputPortInterface_SetClick
        AddHandler Sfp2InputPortInterface.SetClick, AddressOf InputPortInterface_SetClick
        AddHandler Int1InputPortInterface.SetClick, AddressOf InputPortInterface_SetClick
        AddHandler Int2InputPortInterface.SetClick, AddressOf InputPortInterface_SetClick
        AddHandler Sfp1OutputPortInterface.SetClick, AddressOf OutputPortInterface_SetClick
        AddHandler Sfp2OutputPortInterface.SetClick, AddressOf OutputPortInterface_SetClick
        AddHandler Int1OutputPortInterface.SetClick, AddressOf OutputPortInterface_SetClick
        AddHandler Int2OutputPortInterface.SetClick, AddressOf OutputPortInterface_SetClick
    End Sub


    Private Sub DrawRouterConnections()

        If Me.ParentSlotPanel Is Nothing Then Exit Sub

        Dim g As Graphics = trPanel.CreateGraphics
        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBilinear
        Dim pn As Pen = New Pen(Color.Black)


        ' An input with no source gets a transparent colour. For any other input, the source is
        ' found by matching ConnectionFrom against the output names; if no output matches, the
        ' input is skipped and its colour is left as it was.
        For Each InputPortName As String In InputPortNames
            Dim inPort As InputPort = GetInputPortByPortName(InputPortName)
            If (inPort.ConnectionFrom = "None") OrElse (inPort.ConnectionFrom = "Dis") Then
                inPort.PortColor = Color.Transparent
            Else
                'inPort.ConnectionFrom is an output port
                Dim outPort As OutputPort = Nothing
                For Each outputPortName As String In OutputPortNames
                    If outputPortName = inPort.ConnectionFrom Then
                        outPort = GetOutputPortByPortName(outputPortName)
                        Exit For
                    End If
                Next
                If outPort Is Nothing Then Continue For

                pn.Color = outPort.PortColor
                pn.Width = 1
                ' The line runs from 5 px right of the output's link point to 5 px left of the
                ' input's link point, both converted from screen to trPanel client coordinates.
                g.DrawLine(pn,
                           trPanel.PointToClient(outPort.LinkPoint) + New Point(5, 0),
                           trPanel.PointToClient(inPort.LinkPoint) - New Point(5, 0))
                ' The input takes the output's colour. Marking the output Connected keeps its
                ' colour when EscapeConnecting runs later.
                inPort.PortColor = outPort.PortColor
                outPort.PortColored = True
                outPort.Connected = True
            End If
        Next
        g.Dispose()
        pn.Dispose()
    End Sub

    Private Sub DrawReversibleLine(ByVal endPoint As Point)
        ' A reversible line drawn twice in the same place disappears, so the previous line is
        ' drawn again to erase it before the new one is drawn. An empty oldEndPoint means no line
        ' is on screen.
        If Not Me.oldEndPoint.IsEmpty Then Me.RemoveReversibleLine()
        If Not ConnectingOutput Is Nothing Then
            ControlPaint.DrawReversibleLine(ConnectingOutput.LinkPoint, endPoint, tempColor)
        End If
        Me.oldEndPoint = endPoint
    End Sub

    Private Sub RemoveReversibleLine()
        If Not ConnectingOutput Is Nothing AndAlso Not Me.oldEndPoint.IsEmpty Then
            ControlPaint.DrawReversibleLine(ConnectingOutput.LinkPoint, oldEndPoint, tempColor)
        End If
        Me.oldEndPoint = Point.Empty
    End Sub

    ''' <summary>
    ''' The line is removed before ConnectingOutput is cleared, because RemoveReversibleLine needs
    ''' the output's LinkPoint. The output loses its highlight only if it has no link. Acquisition
    ''' restarts here to pair with the stop in OutputPort_PortClick.
    ''' </summary>
    Protected Overrides Sub EscapeConnecting()
        Me.Connecting = False
        Me.RemoveReversibleLine()
        If Not ConnectingOutput Is Nothing Then
            If Not ConnectingOutput.Connected Then
                ConnectingOutput.PortColored = False
            End If
            ConnectingOutput = Nothing
        End If
        ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()

    End Sub

    ''' <summary>
    ''' Scans the router controls in order and returns the first input port whose PortName matches.
    ''' </summary>
    Private Function GetInputPortByPortName(ByVal PortName As String) As InputPort
        Dim inPort As InputPort
        For Each ctrl As Control In pnlRouter.Controls
            If (TypeOf ctrl Is InputPort) Then
                Dim rtrInputPort As InputPort = CType(ctrl, InputPort)
                If rtrInputPort.PortName = PortName Then
                    inPort = rtrInputPort
                    Exit For
                End If
            End If
        Next
        Return inPort
    End Function


    ''' <summary>
    ''' Scans the router controls in order and returns the first output port whose PortName matches.
    ''' </summary>
    Private Function GetOutputPortByPortName(ByVal PortName As String) As OutputPort
        Dim outPort As OutputPort
        For Each ctrl As Control In pnlRouter.Controls
            If (TypeOf ctrl Is OutputPort) Then
                Dim rtrOutputPort As OutputPort = CType(ctrl, OutputPort)
                If rtrOutputPort.PortName = PortName Then
                    outPort = rtrOutputPort
                    Exit For
                End If
            End If
        Next
        Return outPort
    End Function
#End Region


#Region "State Label"
    ''' <summary>
    ''' Only visible labels are updated, and a label whose VarName looks up to Nothing in
    ''' Board.Variables keeps its current state.
    ''' </summary>
    Private Sub SetStateLabels(ByVal Board As Board)
        For Each StateLabel As StateLabel In GetStateLabels(Me)
            If StateLabel.Visible = True Then
                ' Get the specified variable in the board memory using the StateLabel.VarName property 
                Dim Variable As Board.MenuVariable = Board.Variables(StateLabel.VarName)

                If Not Variable Is Nothing Then ' Check if exists
                    ' Gets it's value via data bytes and assigns it to the StateLabel
                    StateLabel.SetState(Variable)
                End If
            End If
        Next
    End Sub


    ''' <summary>
    ''' Used for setting the Labels with U1 memory variables
    ''' </summary>
    ''' <param name="ContainerControl">Panel wachs Controls to be filtered</param>
    ''' <returns>Returns the found Controls in control</returns>
    Private Function GetStateLabels(ByVal ContainerControl As Control) As StateLabel()
        ' Instantiate the list of state labels
        Dim StateLabels As New List(Of StateLabel)

        ' Searches depth-first, so a container's own labels come before those of the children that
        ' follow it.
        For Each ctrl As Control In ContainerControl.Controls
            If TypeOf ctrl Is StateLabel Then
                ' If the current control is a stateLabel then add it to the list of statelabel
                StateLabels.Add(DirectCast(ctrl, StateLabel))
            End If

            ' If the current control has children, do a recursive call
            If ctrl.Controls.Count <> 0 Then
                StateLabels.AddRange(GetStateLabels(ctrl))
            End If
        Next

        ' Now, with all the children added to the list, return it
        Return StateLabels.ToArray
    End Function

#End Region

#Region "Set System"

    ''' <summary>
    ''' Shows the board's values as DTX2T2Panel does, with a PLP for each of BASE and LITE, and the
    ''' state labels. Controls set here raise no set (internal).
    ''' </summary>
    Public Overrides Sub SetSystem()
        MyBase.SetSystem()
        ' The base refresh runs first; nothing after it touches a manager that has already been
        ' disposed.
        If ParentSlotPanel.ParentManager.IsDisposed Then Exit Sub
        ' The board is found by the slot location of the parent slot panel.
        Dim Board As Board = ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation)
        internal = True
        ' The Select calls are lazy, so the port lookups run only as ShowBoard enumerates them.
        ' Each PLP combo pairs by position with its variable name, BASE first and LITE second.
        DTX2T2Panel.ShowBoard(Me, Board, InputPortNames.Select(AddressOf GetInputPortByPortName), OutputPortNames.Select(AddressOf GetOutputPortByPortName), firstTime, {cmbBasePlpId, cmbLitePlpId}, {"BASE Select Id", "LITE Select Id"})
        firstTime = False
        SetStateLabels(Board)
        ' Cleared again so that changes the user makes afterwards raise their sets.
        internal = False
    End Sub

    ''' <summary>The BASE and LITE PLPs whose L1-post values the board shows.</summary>
    Private Sub cmbBasePlpId_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbBasePlpId.SelectedIndexChanged
        ' The internal check stops SetSystem's own changes to the selection from being sent back
        ' to the board as a set.
        If Not internal Then DTX2T2Panel.SetPlpId(Me, cmbBasePlpId, "BASE Select Id")
    End Sub

    Private Sub cmbLitePlpId_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbLitePlpId.SelectedIndexChanged
        ' Same as the BASE combo, but it sends the LITE selection under "LITE Select Id".
        If Not internal Then DTX2T2Panel.SetPlpId(Me, cmbLitePlpId, "LITE Select Id")
    End Sub

#End Region

End Class
