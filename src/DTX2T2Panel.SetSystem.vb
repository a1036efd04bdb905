' Shows one board's router and status on a panel and lets the user link its ports. Clicking an
' output port starts a pending connection, drawn as an XOR rubber-band line that follows the
' mouse. Input ports react on hover. Established links are redrawn on trPanel from each input's
' ConnectionFrom, once per burst of paints, through tmrPaintConnections. SetSystem fetches the
' board and hands it to the shared ShowBoard, which the BASE/LITE layout can also use, then
' refreshes the state labels. The internal flag keeps those programmatic updates from writing back
' to the board.
Imports MyClasses.Mainframe

Partial Public Class DTX2T2Panel
    Inherits GraphicPanel

    ''' <summary>
    ''' Filled once by InitializePanel from pnlRouter's children, in control order. Drawing and
    ''' SetSystem resolve ports by these names.
    ''' </summary>
    Private OutputPortNames As New List(Of String)
    Private InputPortNames As New List(Of String)

    ''' <summary>
    ''' Only the first SetSystem passes True, so ShowBoard adds the PLP combo items once instead of
    ''' appending duplicates on every refresh.
    ''' </summary>
    Private firstTime As Boolean = True
    ''' <summary>
    ''' True while SetSystem updates controls, so cmbSelectId_SelectedIndexChanged does not send the
    ''' shown value back to the board.
    ''' </summary>
    Private internal As Boolean = False

    Public Sub New(ByVal parent As SlotPanel)
        MyBase.New(parent)
        InitializeComponent()
        ' Must follow InitializeComponent, because it walks the port controls that
        ' InitializeComponent creates.
        InitializePanel()
        DoubleBufferControls(Me)

    End Sub

#Region "Properties"

    ''' <summary>
    ''' Setting it disables the setup buttons and the eight port interfaces. The router handlers
    ''' check MyBase.ReadOnly themselves.
    ''' </summary>
    Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return MyBase.ReadOnly
        End Get
        Set(ByVal value As Boolean)
            MyBase.ReadOnly = value
            sbtModIn.Enabled = Not value
            sbtModulator.Enabled = Not value
            sbtL1Pre.Enabled = Not value
            sbtL1Post.Enabled = Not value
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

#End Region

#Region "Events"

#Region "Setup Menus"

    Private Sub sbtModIn_Click(sender As Object, e As EventArgs) Handles sbtModIn.Click
        ShowSetPanel("Mod In", "Mod In", Nothing)
    End Sub

    Private Sub sbtModulator_Click(sender As Object, e As EventArgs) Handles sbtModulator.Click
        ShowSetPanel("Modulator", "Modulator", New List(Of String) From {"L1 PRE", "L1 POST PLP"})
    End Sub

    Private Sub sbtL1Pre_Click(sender As Object, e As EventArgs) Handles sbtL1Pre.Click
        ShowSetPanel("L1 PRE", "L1 PRE", Nothing)
    End Sub

    Private Sub sbtL1Post_Click(sender As Object, e As EventArgs) Handles sbtL1Post.Click
        ShowSetPanel("L1 POST PLP", "L1 POST PLP", Nothing)
    End Sub

    Private Sub sbtSFN_Click(sender As Object, e As EventArgs) Handles sbtSFN.Click
        ShowSetPanel("SFN", "SFN", Nothing)
    End Sub

    Private Sub sbtRfPart_Click(sender As Object, e As EventArgs) Handles sbtRfPart.Click
        ShowSetPanel("RF Part", New String() {"RF Settings"}, New List(Of String) From {"SFN", "NL Precorrector"})
    End Sub

    Private Sub sbtPrecorrector_Click(sender As Object, e As EventArgs) Handles sbtPrecorrector.Click
        ShowSetPanel("NL Precorrector", "NL Precorrector", Nothing)
    End Sub

    Private Sub sbtGPS_Click(sender As Object, e As EventArgs) Handles sbtGPS.Click
        ShowSetPanel("GPS", "GPS", Nothing)
    End Sub

#End Region

#Region "Router Panel"

    ''' <summary>
    ''' Starts a pending connection. Any earlier pending one is abandoned first. Remote menu
    ''' acquisition stays paused until EscapeConnecting restarts it. The port's color is kept for
    ''' the rubber-band line.
    ''' </summary>
    Private Sub OutputPort_PortClick(sender As OutputPort)
        'Sets the connection status
        If Not MyBase.ReadOnly Then
            If Connecting Then EscapeConnecting()

            ParentSlotPanel.ParentManager.StopRemoteMenuAcquisition()
            sender.PortColored = True
            tempColor = sender.PortColor
            ConnectingOutput = sender
            Connecting = True


        End If
    End Sub

    Private Sub InputPort_PortMouseEnter(sender As InputPort)
        If Not MyBase.ReadOnly Then
            ' "None" and "Dis" both mean the input has no source. Only such inputs accept a link,
            ' and only if they list the pending output among ConnectableInputs. An input with a
            ' source offers release only while nothing is pending.
            If Connecting AndAlso (sender.ConnectionFrom = "None" Or sender.ConnectionFrom = "Dis") Then
                If sender.ConnectableInputs.Contains(ConnectingOutput.PortName) Then
                    ' Snaps the rubber-band end onto the port's link point.
                    Me.DrawReversibleLine(sender.LinkPoint)
                    sender.ShowToolTip("Click to make connection.")
                    sender.PortCursor = Cursors.Hand
                End If
            ElseIf Not Connecting AndAlso sender.ConnectionFrom <> "None" AndAlso sender.ConnectionFrom <> "Dis" Then
                sender.ShowToolTip("Click to release connection.")
                sender.PortCursor = Cursors.Hand
            End If
        End If
    End Sub

    Private Sub InputPort_PortMouseLeave(sender As InputPort)
        If Not MyBase.ReadOnly Then
            sender.HideToolTip()
            sender.PortCursor = Cursors.Default
        End If
    End Sub

    Private Sub trPanel_MouseMove(sender As Object, e As MouseEventArgs) Handles trPanel.MouseMove
        If Connecting Then
            ' e.Location is in trPanel client coordinates. ControlPaint.DrawReversibleLine works
            ' in screen coordinates, hence the conversion.
            Me.DrawReversibleLine(trPanel.PointToScreen(e.Location))
        End If
    End Sub

    Private Sub pnlRouter_MouseClick(sender As Object, e As MouseEventArgs) Handles pnlRouter.MouseClick
        If Connecting Then EscapeConnecting()
    End Sub

    Private Sub trPanel_MouseClick(sender As Object, e As MouseEventArgs) Handles trPanel.MouseClick
        If Connecting Then EscapeConnecting()
    End Sub

    Private Sub trPanel_Paint(sender As Object, e As PaintEventArgs) Handles trPanel.Paint
        ' Each paint only restarts the timer. The tick stops it and draws once, so a burst of
        ' paints yields one redraw, made after the panel has painted over the old lines.
        tmrPaintConnections.Start()
    End Sub

    Private Sub tmrPaintConnections_Tick(sender As Object, e As EventArgs) Handles tmrPaintConnections.Tick
        tmrPaintConnections.Stop()
        If IsDisposed Then Exit Sub ' the panel's own timers outlive it: nothing disposes them
        DrawRouterConnections()
    End Sub

    Private Sub DTX2T2Panel_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        If Me.Width > Panel1.Width Then
            ' Centers Panel1 when there is room. The division yields a Double that is rounded into
            ' Left: width 1001 with Panel1 at 800 gives 100.5, which becomes 100.
            Panel1.Left = (Me.Width - Panel1.Width) / 2
        Else
            Panel1.Left = 0
        End If
    End Sub

#End Region

#End Region

#Region "Methods"

#Region "Router Panel"

    ''' <summary>
    ''' For each input with a source, finds the output named by ConnectionFrom and draws a straight
    ''' link in that output's color. It copies the color to the input and marks the output colored
    ''' and connected. Inputs without a source turn transparent.
    ''' </summary>
    Private Sub DrawRouterConnections()

        If ParentSlotPanel Is Nothing Then Exit Sub

        ' Drawing through CreateGraphics is not kept by the control, so the next repaint wipes it.
        ' That is why each Paint schedules a redraw.
        Dim trGraphics As Graphics = trPanel.CreateGraphics

        trGraphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        trGraphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBilinear

        Dim LinkPen As New Pen(Color.Black)

        ''Redraws the connections based on the state of the board
        For Each PortName As String In InputPortNames
            Dim ObjectInputPort As InputPort = GetInputPortByPortName(PortName)

            If ObjectInputPort.ConnectionFrom = "None" OrElse ObjectInputPort.ConnectionFrom = "Dis" Then
                ObjectInputPort.PortColor = Color.Transparent
                Continue For
            End If

            Dim OutputPortName As String
            Dim ObjectOutputPort As OutputPort = Nothing

            ' A ConnectionFrom that names no entry of OutputPortNames gets no link.
            For Each OutputPortName In OutputPortNames
                If OutputPortName = ObjectInputPort.ConnectionFrom Then
                    ObjectOutputPort = GetOutputPortByPortName(OutputPortName)
                    Exit For
                End If
            Next
            If ObjectOutputPort Is Nothing Then Continue For

            LinkPen.Color = ObjectOutputPort.PortColor

            LinkPen.Width = 1

            ' LinkPoint is in screen coordinates and is converted to trPanel's. Each end is pulled
            ' 5 pixels inward: an output point at client (20, 50) starts the line at (25, 50).
            trGraphics.DrawLine(LinkPen, trPanel.PointToClient(ObjectOutputPort.LinkPoint) + New Point(5, 0), trPanel.PointToClient(ObjectInputPort.LinkPoint) - New Point(5, 0))

            ObjectInputPort.PortColor = ObjectOutputPort.PortColor
            ObjectOutputPort.PortColored = True
            ObjectOutputPort.Connected = True
        Next

        trGraphics.Dispose()
        LinkPen.Dispose()


    End Sub

    ''' <summary>
    ''' A reversible line is XOR-drawn, so drawing it again erases it. The previous line, remembered
    ''' by oldEndPoint, is erased before the new one is drawn. Point.Empty means no line is on
    ''' screen.
    ''' </summary>
    Private Sub DrawReversibleLine(ByVal endPoint As Point)
        If Not oldEndPoint.IsEmpty Then RemoveReversibleLine()
        If ConnectingOutput IsNot Nothing Then ControlPaint.DrawReversibleLine(ConnectingOutput.LinkPoint, endPoint, tempColor)
        oldEndPoint = endPoint
    End Sub

    ''' <summary>
    ''' Erases by repeating the exact draw. This relies on ConnectingOutput and tempColor being
    ''' unchanged since the line was drawn.
    ''' </summary>
    Private Sub RemoveReversibleLine()
        If ConnectingOutput IsNot Nothing Then
            ControlPaint.DrawReversibleLine(ConnectingOutput.LinkPoint, oldEndPoint, tempColor)
        End If
        oldEndPoint = Point.Empty
    End Sub

    ''' <summary>
    ''' The line must be erased before ConnectingOutput is cleared, since erasing needs its
    ''' LinkPoint. An output that was never linked loses its highlight. Acquisition paused in
    ''' OutputPort_PortClick resumes here.
    ''' </summary>
    Protected Overrides Sub EscapeConnecting()
        Connecting = False
        If Not oldEndPoint.IsEmpty Then RemoveReversibleLine()
        If ConnectingOutput IsNot Nothing Then
            If Not ConnectingOutput.Connected Then ConnectingOutput.PortColored = False
            ConnectingOutput = Nothing
        End If
        ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
    End Sub

    ''' <summary>
    ''' Linear search over pnlRouter's direct children. The first match wins, and Nothing is
    ''' returned when no port has that name.
    ''' </summary>
    Private Function GetInputPortByPortName(ByVal PortName As String) As InputPort
        For Each ControlObject As Control In pnlRouter.Controls
            If TypeOf (ControlObject) Is InputPort AndAlso DirectCast(ControlObject, InputPort).PortName = PortName Then
                Return DirectCast(ControlObject, InputPort)
            End If
        Next
        Return Nothing
    End Function

    Private Function GetOutputPortByPortName(ByVal PortName As String) As OutputPort
        For Each ControlObject As Control In pnlRouter.Controls
            If TypeOf (ControlObject) Is OutputPort AndAlso DirectCast(ControlObject, OutputPort).PortName = PortName Then
                Return DirectCast(ControlObject, OutputPort)
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Two passes over pnlRouter's children: outputs get the click handler, inputs get the hover
    ''' and click handlers. Every port interface of each kind shares one SetClick handler.
    ''' </summary>
    Private Sub InitializePanel()
        For Each Control As Control In pnlRouter.Controls
            If TypeOf (Control) Is OutputPort Then
                With DirectCast(Control, OutputPort)
                    OutputPortNames.Add(.PortName)
                    AddHandler .PortClick, AddressOf OutputPort_PortClick
                End With
            End If
        Next

        For Each Control As Control In pnlRouter.Controls
            If TypeOf (Control) Is InputPort Then
                With DirectCast(Control, InputPort)
                    InputPortNames.Add(.PortName)
                    AddHandler .PortMouseEnter, AddressOf InputPort_PortMouseEnter
                    AddHandler .PortMouseLeave, AddressOf InputPort_PortMouseLeave

                    AddHandler .PortMouseClick, AddressOf InputPort_PortMouseClick

                End With
            End If
        Next

        AddHandler Sfp1InputPortInterface.SetClick, AddressOf InputPortInterface_SetClick
        AddHandler Sfp2InputPortInterface.SetClick, AddressOf InputPortInterface_SetClick
        AddHandler Int1InputPortInterface.SetClick, AddressOf InputPortInterface_SetClick
        AddHandler Int2InputPortInterface.SetClick, AddressOf InputPortInterface_SetClick

        AddHandler Sfp1OutputPortInterface.SetClick, AddressOf OutputPortInterface_SetClick
        AddHandler Sfp2OutputPortInterface.SetClick, AddressOf OutputPortInterface_SetClick
        AddHandler Int1OutputPortInterface.SetClick, AddressOf OutputPortInterface_SetClick
        AddHandler Int2OutputPortInterface.SetClick, AddressOf OutputPortInterface_SetClick

    End Sub

#End Region

    ''' <summary>
    ''' Only visible labels are updated. A label whose VarName has no variable on the board keeps
    ''' its previous state.
    ''' </summary>
    Private Sub SetStateLabels(ByVal Board As Board)
        For Each StateLabel As StateLabel In GetStateLabels(Me)
            If StateLabel.Visible Then
                Dim BoardVariable As Board.MenuVariable = Board.Variables.Item(StateLabel.VarName)
                If BoardVariable Is Nothing Then Continue For
                StateLabel.SetState(BoardVariable)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Depth-first and recursive. A StateLabel that has children is both collected and searched. A
    ''' nonzero Count converts to True.
    ''' </summary>
    Private Function GetStateLabels(ByVal ContainerControl As Control) As StateLabel()
        Dim StateLabels As New List(Of StateLabel)

        For Each ChildControl As Control In ContainerControl.Controls
            If TypeOf (ChildControl) Is StateLabel Then
                StateLabels.Add(DirectCast(ChildControl, StateLabel))
            End If

            If ChildControl.Controls.Count Then
                StateLabels.AddRange(GetStateLabels(ChildControl))
            End If
        Next

        Return StateLabels.ToArray
    End Function


#End Region

#Region "Set System"

    ''' <summary>
    ''' Shows the board's values: router links, the chosen PLP, SFN/MFN, state labels, temperature
    ''' and versions. Controls set here raise no set (internal).
    ''' </summary>
    Public Overrides Sub SetSystem()
        MyBase.SetSystem()
        ' Nothing is shown once the manager is disposed.
        If ParentSlotPanel.ParentManager.IsDisposed Then Exit Sub
        Dim Board As Board = ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation)
        internal = True
        ' The port sequences are lazy Select queries, so names are resolved to controls only when
        ' ShowBoard enumerates them.
        ShowBoard(Me, Board, InputPortNames.Select(AddressOf GetInputPortByPortName), OutputPortNames.Select(AddressOf GetOutputPortByPortName), firstTime, {cmbSelectId}, {"Select Id"})
        firstTime = False
        SetStateLabels(Board)
        internal = False
    End Sub

    ''' <summary>
    ''' Shows a DTX/2-T2 board on this panel or on its BASE/LITE layout, whose controls bear the same
    ''' names: router links, the PLP each combo's variable holds, SFN/MFN, temperature and versions.
    ''' </summary>
    Friend Shared Sub ShowBoard(ByVal Panel As GraphicPanel, ByVal Board As Board, ByVal InPorts As IEnumerable(Of InputPort), ByVal OutPorts As IEnumerable(Of OutputPort), ByVal FirstTime As Boolean, ByVal PlpCombos() As MyComboBox, ByVal PlpNames() As String)
        ' Searches all descendants and takes the first hit. Every name used below must exist on
        ' the given layout, or indexing the empty result throws.
        Dim Find As Func(Of String, Control) = Function(Name) Panel.Controls.Find(Name, True)(0)
        ' Toggling Visible forces trPanel to repaint, and on this panel that restarts the timer
        ' that redraws the links.
        If Panel.ShowRouterLinks(Board, InPorts, OutPorts, FirstTime) Then
            Find("trPanel").Visible = False
            Find("trPanel").Visible = True
        End If
        ' An Rx interface is in use while its output feeds an input, a Tx one while its input has a source.
        For Each Name As String In {"Sfp1", "Sfp2", "Int1", "Int2"}
            ' Insert(3, ...) builds the partner port name: "Sfp1" becomes "SfpRx1Port" and "Int1"
            ' becomes "IntRx1Port". The interface is enabled while that output is connected.
            CType(Find(Name & "InputPortInterface"), InputPortInterface).Enabled = CType(Find(Name.Insert(3, "Rx") & "Port"), OutputPort).Connected
        Next
        For Each Name As String In {"Sfp1", "Sfp2"}
            ' Only the two SFP Tx interfaces are gated. Here only "None" counts as no source, so
            ' an input set to "Dis" still enables its interface.
            CType(Find(Name & "OutputPortInterface"), OutputPortInterface).Enabled = CType(Find(Name.Insert(3, "Tx") & "Port"), InputPort).ConnectionFrom <> "None"
        Next
        ' PlpCombos and PlpNames are parallel arrays matched by index. A name with no board
        ' variable leaves its combo untouched.
        For i As Integer = 0 To PlpNames.Length - 1
            If Board.Variables(PlpNames(i)) Is Nothing Then Continue For
            If FirstTime Then PlpCombos(i).Items.AddRange(Board.Variables(PlpNames(i)).DiscreteProperties.ValuesList)
            PlpCombos(i).SelectedItem = Board.Variables(PlpNames(i)).CurrentValue.Trim
        Next
        ' "En" shows "SFN"; any other value shows "MFN".
        If Board.Variables("SFN En") IsNot Nothing Then Find("pnlSfnMode").Text = If(Board.Variables("SFN En").CurrentValue.Trim = "En", "SFN", "MFN")
        Dim Temp As Single
        ' Parsed with en-US so "." is the decimal point whatever the machine culture is. An
        ' unparsable value leaves the label as it was. "41.26" is shown as five spaces, then "41.3
        ' °C".
        If Board.Variables("Board Temp") IsNot Nothing AndAlso Single.TryParse(Board.Variables("Board Temp").CurrentValue.Trim, Globalization.NumberStyles.Float, New Globalization.CultureInfo("En-US"), Temp) Then
            Find("lblBoardTemp").Text = StrDup(5, " ") + Format(Temp, "0.0") & " °C"
        End If
        For Each Name As String In {"DSP", "FPGA", "CPLD", "RamDisk"}
            ' A missing variable blanks the label instead of keeping an old version string.
            Find("lbl" & Name).Text = If(Board.Variables(Name) Is Nothing, "", Board.Variables(Name).CurrentValue.Trim)
        Next
    End Sub

    ''' <summary>The PLP whose L1-post values the board shows ("Select Id").</summary>
    Private Sub cmbSelectId_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbSelectId.SelectedIndexChanged
        ' Ignored while SetSystem is filling the combo.
        If Not internal Then SetPlpId(Me, cmbSelectId, "Select Id")
    End Sub

    ''' <summary>Writes the PLP a combo shows to its board variable, then shows the board again.</summary>
    Friend Shared Sub SetPlpId(ByVal Panel As GraphicPanel, ByVal Combo As MyComboBox, ByVal VariableName As String)
        ' With no selection, nothing is written and the panel is not refreshed.
        If Combo.SelectedItem Is Nothing Then Exit Sub
        Try
            ' Any failure in looking up the board or variable, or in setting it, is caught and
            ' reported in a message box.
            Panel.ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(Panel.ParentSlotPanel.BoardLocation).Variables(VariableName).Set(Combo.SelectedItem.ToString, True)
        Catch ex As Exception
            MyControls.CMessageBox.Show("PLP Id not set: " & ex.Message, "L1 POST PLP", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Runs even after a failed set, so the combo returns to the value the board holds.
        Panel.SetSystem()
    End Sub

#End Region

End Class
