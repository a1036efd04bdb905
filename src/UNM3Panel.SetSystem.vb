' Builds and refreshes the UNM3Panel status view, which shows two signal routers, the port
' interfaces, the demodulator settings and the board information from the variables of the board
' in this panel's slot. The constructor records the port names of each router, wires the click and
' hover events, and adjusts labels and visibility by board name and DSP revision. SetSystem reads
' the board variables again on each call. Its first call also fills each input port's list of
' allowed sources. Every call then sets each input's source, colours the output ports that are in
' use and repaints a router panel when a link has changed.
Imports System.Runtime.InteropServices
Imports MyClasses
Imports MyClasses.Mainframe
Imports System.Globalization
Imports System.Drawing.Drawing2D

Partial Public Class UNM3Panel
    Inherits GraphicPanel

#Region "Variables"

    ''' <summary>
    ''' Created in the constructor and added to this panel's controls, but it starts hidden.
    ''' </summary>
    Private WithEvents pnlSetVcFilter As VcFilterSetPanel

    ''' <summary>
    ''' Filled by the constructor in the order the router panels list their controls. SetSystem and
    ''' the drawing code use these names to look up the live port controls, so a port removed before
    ''' the scan never appears in them.
    ''' </summary>
    Private BbOutputPortNames As New List(Of String)
    Private BbInputPortNames As New List(Of String)
    Private IfOutputPortNames As New List(Of String)
    Private IfInputPortNames As New List(Of String)

    ''' <summary>
    ''' Stays True until the first SetSystem call fills the allowed-source lists. Later calls skip
    ''' that block, so the entries are not added again.
    ''' </summary>
    Private firstTime As Boolean = True
    ''' <summary>
    ''' Set to True only while SetSystem sets the measurement radio buttons from the board value,
    ''' and reset to False right after.
    ''' </summary>
    Private internal As Boolean = False

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Reads the DSP revision once to decide the port layout. The second router output port is
    ''' removed before the scan for DSP revisions below 11.80. The demodulator label variables are
    ''' bound here when the revision is 11.35 or higher. Revisions below that are bound on the first
    ''' SetSystem call.
    ''' </summary>
    Public Sub New(ByVal parent As SlotPanel)
        MyBase.New(parent)

        InitializeComponent()

        Dim slotBoard As Board = ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation)

        Dim currentDspVersion As New FirmwareRevision(slotBoard.Variables("DSP").CurrentValue.Trim)
        ' This must run before the loops below. Otherwise the removed port's name would go into
        ' BbOutputPortNames and its click event would still be wired.
        If currentDspVersion.IsLowerThen("11.80") Then
            pnlBbRouter.Controls.Remove(IntOut2RouterPort)
        End If

        'Get the port names and connect events for the black box router
        For Each ctrl As Control In pnlBbRouter.Controls
            ' Both routers' output ports share one click handler, and all input ports share one
            ' set of enter, leave and click handlers.
            If TypeOf ctrl Is OutputPort Then
                Dim port As OutputPort = ctrl
                BbOutputPortNames.Add(port.PortName)
                AddHandler port.PortClick, AddressOf OutputPort_PortClick
            End If
        Next

        For Each ctrl As Control In pnlBbRouter.Controls
            If TypeOf ctrl Is InputPort Then
                Dim port As InputPort = ctrl
                BbInputPortNames.Add(port.PortName)
                AddHandler port.PortMouseEnter, AddressOf InputPort_PortMouseEnter
                AddHandler port.PortMouseLeave, AddressOf InputPort_PortMouseLeave
                AddHandler port.PortMouseClick, AddressOf InputPort_PortMouseClick
            End If
        Next

        'Get the port names and connect events for the I/F router
        For Each ctrl As Control In pnlIfRouter.Controls
            If TypeOf ctrl Is OutputPort Then
                Dim port As OutputPort = ctrl
                IfOutputPortNames.Add(port.PortName)
                AddHandler port.PortClick, AddressOf OutputPort_PortClick
            End If
        Next

        For Each ctrl As Control In pnlIfRouter.Controls
            If TypeOf ctrl Is InputPort Then
                Dim port As InputPort = ctrl
                IfInputPortNames.Add(port.PortName)
                AddHandler port.PortMouseEnter, AddressOf InputPort_PortMouseEnter
                AddHandler port.PortMouseLeave, AddressOf InputPort_PortMouseLeave
                AddHandler port.PortMouseClick, AddressOf InputPort_PortMouseClick
            End If
        Next

        'Add handlers for the VC filter set and mode set events from ports
        AddHandler AsiIn1PortInterface.VcFilterSetClick, AddressOf InputPort_VcFilterSetClick
        AddHandler AsiIn1PortInterface.ModeSetClick, AddressOf InputPort_ModeSetClick
        AddHandler AsiIn2PortInterface.VcFilterSetClick, AddressOf InputPort_VcFilterSetClick
        AddHandler AsiIn2PortInterface.ModeSetClick, AddressOf InputPort_ModeSetClick
        AddHandler IntIn1PortInterface.VcFilterSetClick, AddressOf InputPort_VcFilterSetClick
        AddHandler IntIn2PortInterface.VcFilterSetClick, AddressOf InputPort_VcFilterSetClick
        ' The output interfaces raise only the mode event, and the internal inputs raise only the
        ' VC filter event.
        AddHandler AsiOut1PortInterface.ModeSetClick, AddressOf OutputPort_ModeSetClick
        AddHandler AsiOut2PortInterface.ModeSetClick, AddressOf OutputPort_ModeSetClick

        'Init the set vc filter panel and hide
        pnlSetVcFilter = New VcFilterSetPanel(Me)
        ' Added as a child of this panel rather than of a router panel, so it can appear on top of
        ' the whole view when shown.
        Me.Controls.Add(pnlSetVcFilter)
        pnlSetVcFilter.Visible = False

        ' The first board type uses fixed variable names. The second board type chooses its
        ' constellation variable from the receive mode read at construction.
        If slotBoard.BoardName = "EK-UNM/3" Then
            If currentDspVersion.IsGreaterOrEqualsTo("11.35") Then
                slblConst.VarName = "Const OFDM Rx"
                slblViterbi.VarName = "Viterbi Rx"
                slblGI.VarName = "GI Rx"
                slblChBw.VarName = "Ch Bw Rx"
            End If
        ElseIf slotBoard.BoardName = "EK-UNM/3S2" Then
            If slotBoard.Variables("Mode Rx").CurrentValue.Trim = "DVBS" Then
                slblConst.VarName = "Const SC S Rx"
            Else
                slblConst.VarName = "Const S2 Rx"
            End If
        End If

        ' Boards whose name lacks "HS" show one internal output named "INT" and hide the second
        ' one. Boards with "HS" keep both outputs but hide the set buttons on the ASI interfaces.
        If Not slotBoard.BoardName.Contains("HS") Then
            IntOut1PortInterface.InterfaceName = "INT"
            IntOut2PortInterface.Visible = False
            lblIntOut1State.VarName = "Int Out"
            lblIntOut2State.Visible = False
        Else
            AsiIn1PortInterface.sbtSet.Visible = False
            AsiIn2PortInterface.sbtSet.Visible = False
            AsiOut1PortInterface.sbtSet.Visible = False
            AsiOut2PortInterface.sbtSet.Visible = False
        End If

        DoubleBufferControls(Me)
    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' Turning read-only on disables the action buttons and the measurement radio buttons. It is
    ''' then passed to each port interface that is a direct child of this panel; nested controls are
    ''' not searched.
    ''' </summary>
    Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return MyBase.ReadOnly
        End Get
        Set(value As Boolean)
            MyBase.ReadOnly = value
            sbtModulator.Enabled = Not value
            sbtDemodulator.Enabled = Not value
            sbtEth.Enabled = Not value
            sbtDMX.Enabled = Not value
            sbtMPX.Enabled = Not value
            rdbEnable.Enabled = Not value
            rdbDisable.Enabled = Not value

            For Each ctrl As Control In Me.Controls
                If TypeOf ctrl Is Unm3InputPortInterface Then
                    CType(ctrl, Unm3InputPortInterface).ReadOnly = value
                ElseIf TypeOf ctrl Is Unm3OutputPortInterface Then
                    CType(ctrl, Unm3OutputPortInterface).ReadOnly = value
                End If
            Next
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Does nothing once the parent manager is disposed. Each call looks up the slot's board again,
    ''' so it reflects the current variable values.
    ''' </summary>
    Public Overrides Sub SetSystem()
        MyBase.SetSystem()

        If Not ParentSlotPanel.ParentManager.IsDisposed Then

            Dim slotBoard As Board = ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation)
            Dim currentDspVersion As New FirmwareRevision(slotBoard.Variables("DSP").CurrentValue.Trim)

            'Set the possible input port connections for each input port
            If firstTime Then

                'Black box router input ports
                For i As Integer = 0 To BbInputPortNames.Count - 1

                    ' Most inputs take their allowed sources from the discrete value list of the
                    ' board variable with the same name. If that variable is missing, the list
                    ' stays empty.
                    Dim port As InputPort = GetBbInputPortByPortName(BbInputPortNames(i))

                    ' Inputs whose name contains "VC" have no board variable of their own, so they
                    ' get a fixed set of five stream sources.
                    If Not BbInputPortNames(i).Contains("VC") Then
                        Dim menuVar As Board.MenuVariable = slotBoard.Variables(port.PortName)

                        If Not menuVar Is Nothing Then

                            For Each inputName As String In menuVar.DiscreteProperties.ValuesList
                                port.ConnectableInputs.Add(inputName)
                            Next

                        End If
                    Else
                        port.ConnectableInputs.Add("ASI 1 in")
                        port.ConnectableInputs.Add("ASI 2 in")
                        port.ConnectableInputs.Add("INT 1 in")
                        port.ConnectableInputs.Add("INT 2 in")
                        port.ConnectableInputs.Add("GbE")
                    End If

                Next

                'I/F router input ports
                For i As Integer = 0 To IfInputPortNames.Count - 1

                    Dim port As InputPort = GetIfInputPortByPortName(IfInputPortNames(i))
                    ' Unlike the black box loop, every I/F input here is looked up as a board
                    ' variable.
                    Dim menuVar As Board.MenuVariable = slotBoard.Variables(port.PortName)

                    If Not menuVar Is Nothing Then
                        For Each inputName As String In menuVar.DiscreteProperties.ValuesList
                            port.ConnectableInputs.Add(inputName)
                        Next
                    End If

                Next

                ' Done only once. For the first board type below DSP 11.35, the demodulator panel
                ' is narrowed and its text labels are hidden. The state labels are bound to the
                ' same variables the constructor uses for newer revisions.
                If slotBoard.BoardName = "EK-UNM/3" Then
                    If currentDspVersion.IsLowerThen("11.35") Then
                        pnlDemodulator.Width = 167
                        lblConst.Visible = False
                        lblViterbi.Visible = False
                        lblGI.Visible = False
                        lblChBw.Visible = False

                        _ShapeControl55.Left = 694
                        _ShapeControl53.Width = 395

                        slblConst.VarName = "Const OFDM Rx"
                        slblViterbi.VarName = "Viterbi Rx"
                        slblGI.VarName = "GI Rx"
                        slblChBw.VarName = "Ch Bw Rx"
                    End If
                ElseIf slotBoard.BoardName = "EK-UNM/3S2" Then
                    ' The second board type shows only the constellation row. Hidden state labels
                    ' are also skipped by GetStateLabels, so their variables are never read.
                    lblViterbi.Visible = False
                    lblGI.Visible = False
                    lblChBw.Visible = False
                    slblViterbi.Visible = False
                    slblGI.Visible = False
                    slblChBw.Visible = False

                    If slotBoard.Variables("Mode Rx").CurrentValue.Trim = "DVBS" Then
                        slblConst.VarName = "Const SC S Rx"
                    Else
                        slblConst.VarName = "Const S2 Rx"
                    End If

                    'ASI out is muxed...changed Mar 2, 2017
                    AsiIn1PortInterface.BtsEnable = False
                    AsiIn2PortInterface.BtsEnable = False
                    IntIn1PortInterface.BtsEnable = False
                    IntIn2PortInterface.BtsEnable = False
                    AsiOut1PortInterface.BtsEnable = False
                    AsiOut2PortInterface.BtsEnable = False
                    IntOut1PortInterface.BtsEnable = False
                    lblAsiOut1State.Left = lblLanBrOut.Left
                    lblAsiOut2State.Left = lblLanBrOut.Left
                    lblIntOut1State.Left = lblLanBrOut.Left
                End If

                ' The flag is cleared only after all the first-time setup above has run.
                firstTime = False
            End If

            'Update the "connected from" labels for the I/F router ports
            Dim updatePorts As Boolean = False
            ' Collects the output ports that at least one input uses, so the pass after the loop
            ' can clear the colour of every other output.
            Dim portsWithConnections As New List(Of String)
            For i As Integer = 0 To IfInputPortNames.Count - 1

                'Set the FROM label for each input port
                Dim ifInputPort As InputPort = GetIfInputPortByPortName(IfInputPortNames(i))

                If Not ifInputPort Is Nothing AndAlso slotBoard.Variables(ifInputPort.PortName) IsNot Nothing Then
                    ' A change of source asks for a repaint unless the new value is "IFLL". The
                    ' dem input's source is rewritten to "Mod" below, so comparing it with "IFLL"
                    ' would always differ and force a repaint on every call.
                    If ifInputPort.ConnectionFrom <> slotBoard.Variables(ifInputPort.PortName).CurrentValue.Trim _
                    And slotBoard.Variables(ifInputPort.PortName).CurrentValue.Trim <> "IFLL" Then
                        updatePorts = True
                    End If
                    ifInputPort.ConnectionFrom = slotBoard.Variables(ifInputPort.PortName).CurrentValue.Trim
                End If

                'If input port being updated is demodulator and connected from IFLL set the modulator to demodulator connection
                If ifInputPort.PortName = "Dem In" And ifInputPort.ConnectionFrom = "IFLL" Then
                    ' The loopback value is shown as a link from the modulator output. Later loops
                    ' then treat it like a normal link to "Mod".
                    Dim op As OutputPort = GetIfOutputPortByPortName("Mod")
                    op.PortColored = True
                    op.Connected = True
                    ifInputPort.ConnectionFrom = op.PortName
                    portsWithConnections.Add(op.PortName)
                End If

                'Go through each output port and draw connection if it is being connected from to input port
                For Each output As String In IfOutputPortNames
                    ' Only the first output whose name equals the input's source is marked, then
                    ' the loop stops.
                    Dim ifOutputPort As OutputPort = GetIfOutputPortByPortName(output)

                    'If port is connected to this output port or is modul -> demod connection being shown
                    If output = ifInputPort.ConnectionFrom Or (output = "Mod" And ifInputPort.ConnectionFrom = "IFLL") Then
                        ifOutputPort.PortColored = True
                        ifOutputPort.Connected = True
                        portsWithConnections.Add(ifOutputPort.PortName)
                        Exit For
                    End If
                Next

            Next

            ' The output stored in IfConnectingOutput keeps its colour even without a link, so an
            ' output still being connected is left as it is.
            For Each output As String In IfOutputPortNames
                Dim ifOutputPort As OutputPort = GetIfOutputPortByPortName(output)

                If Not ifOutputPort Is Nothing Then
                    'At this point all outputs with connections have been colored, so any output port without a connection is not colored
                    If Not portsWithConnections.Contains(ifOutputPort.PortName) AndAlso ifOutputPort IsNot IfConnectingOutput Then
                        ifOutputPort.PortColored = False
                        ifOutputPort.Connected = False
                    End If
                End If
            Next

            'If update required invalidate the if router panel and it's controls redraw them
            If updatePorts Then
                ' Hiding and then showing the router panel makes it repaint its links.
                trIfPanel.Visible = False
                trIfPanel.Visible = True
            End If

            'Update the "connected from" labels for the black box router ports
            updatePorts = False
            portsWithConnections = New List(Of String)
            For i As Integer = 0 To BbInputPortNames.Count - 1

                'Set the FROM label for each input port
                Dim bbInputPort As InputPort = GetBbInputPortByPortName(BbInputPortNames(i))

                ' "VC" inputs are handled even without a board variable, because their source
                ' comes from the MPX parameter submenu instead.
                If Not bbInputPort Is Nothing AndAlso (bbInputPort.PortName.StartsWith("VC") OrElse slotBoard.Variables(bbInputPort.PortName) IsNot Nothing) Then

                    If Not bbInputPort.PortName.StartsWith("VC") Then
                        ' A changed source value marks the black box router for a repaint.
                        If bbInputPort.ConnectionFrom <> slotBoard.Variables(bbInputPort.PortName).CurrentValue.Trim Then
                            updatePorts = True
                        End If
                        bbInputPort.ConnectionFrom = slotBoard.Variables(bbInputPort.PortName).CurrentValue.Trim
                    Else
                        'MPX outputs are linked to VC input ports, use the variable to determine FROM for these input ports
                        Dim subMenu As Board.MenuVariableCollection = slotBoard.GetSubMenu("MPX Params")
                        ' Looks for the MPX variable whose value names this VC port. For example,
                        ' a variable named "A 2 to" whose value equals the port name gives "A 2".
                        ' The first black box output whose name contains "A 2" becomes the source.
                        Dim linkFound As Boolean = False

                        For Each menuVar As Board.MenuVariable In subMenu
                            If menuVar.CurrentValue.Trim = bbInputPort.PortName Then
                                Dim var As TextFile.TextFileVariable = menuVar
                                Dim modeNumber As String = var.Name.Replace(" to", "")

                                For Each output As String In BbOutputPortNames
                                    If output.Contains(modeNumber) Then
                                        If bbInputPort.ConnectionFrom <> output Then
                                            updatePorts = True
                                        End If
                                        bbInputPort.ConnectionFrom = output
                                        Exit For
                                    End If
                                Next

                                linkFound = True
                                Exit For
                            End If
                        Next

                        ' If no MPX variable points at this port, its source is cleared. A repaint
                        ' is asked for only if the port had a source before.
                        If Not linkFound Then
                            If bbInputPort.ConnectionFrom <> "" Then
                                updatePorts = True
                            End If
                            bbInputPort.ConnectionFrom = ""
                        End If
                    End If

                End If

                'Go through each output port and draw connection if it is being connected from to input port
                For Each output As String In BbOutputPortNames
                    ' Colours the matching output and records it, the same way as in the I/F
                    ' router pass.
                    If output = bbInputPort.ConnectionFrom Then
                        Dim bbOutputPort As OutputPort = GetBbOutputPortByPortName(output)
                        bbOutputPort.PortColored = True
                        bbOutputPort.Connected = True
                        portsWithConnections.Add(bbOutputPort.PortName)
                        Exit For
                    End If
                Next

            Next

            ' Clears every output that no input uses, except the one held in BbConnectingOutput.
            For Each output As String In BbOutputPortNames
                Dim bbOutputPort As OutputPort = GetBbOutputPortByPortName(output)

                If Not bbOutputPort Is Nothing Then
                    'At this point all outputs with connections have been colored, so any output port without a connection is not colored
                    If Not portsWithConnections.Contains(bbOutputPort.PortName) AndAlso bbOutputPort IsNot BbConnectingOutput Then
                        bbOutputPort.PortColored = False
                        bbOutputPort.Connected = False
                    End If
                End If
            Next

            If updatePorts Then
                trBbPanel.Visible = False
                trBbPanel.Visible = True

            End If

            ' Binds each visible state label to the board variable named by its VarName. Labels
            ' whose variable the board lacks keep their current state.
            SetStateLabels(slotBoard)

            pnlModeTx.Text = slotBoard.Variables("Mode Tx").CurrentValue.Trim
            pnlModeRx.Text = slotBoard.Variables("Mode Rx").CurrentValue.Trim

            If slotBoard.BoardName = "EK-UNM/3" Then
                If currentDspVersion.IsGreaterOrEqualsTo("11.35") Then
                    slblConst.SetState(slotBoard.Variables("Const OFDM Rx"))
                    slblViterbi.SetState(slotBoard.Variables("Viterbi Rx"))
                    slblGI.SetState(slotBoard.Variables("GI Rx"))
                    slblChBw.SetState(slotBoard.Variables("Ch Bw Rx"))

                    ' On the first board type from DSP 11.35 upward, the OFDM detail rows are
                    ' enabled only when the receive mode is "DVBT".
                    Dim OFDM As Boolean = (pnlModeRx.Text = "DVBT")
                    lblConst.Enabled = OFDM
                    slblConst.Enabled = OFDM
                    lblViterbi.Enabled = OFDM
                    slblViterbi.Enabled = OFDM
                    lblGI.Enabled = OFDM
                    slblGI.Enabled = OFDM
                    lblChBw.Enabled = OFDM
                    slblChBw.Enabled = OFDM
                End If
            End If

            ' Runs after the block above, so on boards whose name contains "HS" the demodulator
            ' rows are always disabled.
            If slotBoard.BoardName.Contains("HS") Then
                lblConst.Enabled = False
                slblConst.Enabled = False
                lblViterbi.Enabled = False
                slblViterbi.Enabled = False
                lblGI.Enabled = False
                slblGI.Enabled = False
                lblChBw.Enabled = False
                slblChBw.Enabled = False
            End If

            ' The VC pass filters are pushed to all four input interfaces on every board. Stream
            ' types are read only on boards without "HS", whose interfaces keep their set buttons.
            AsiIn1PortInterface.VcFilter = slotBoard.Variables("ASI 1 VC Pass").CurrentValue.Trim
            AsiIn2PortInterface.VcFilter = slotBoard.Variables("ASI 2 VC Pass").CurrentValue.Trim
            IntIn1PortInterface.VcFilter = slotBoard.Variables("INT 1 VC Pass").CurrentValue.Trim
            IntIn2PortInterface.VcFilter = slotBoard.Variables("INT 2 VC Pass").CurrentValue.Trim

            If Not slotBoard.BoardName.Contains("HS") Then
                AsiIn1PortInterface.StreamType = slotBoard.Variables("ASI1 In Mode").CurrentValue.Trim
                AsiIn2PortInterface.StreamType = slotBoard.Variables("ASI2 In Mode").CurrentValue.Trim
                AsiOut1PortInterface.StreamType = slotBoard.Variables("ASI1 Out Mode").CurrentValue.Trim
                AsiOut2PortInterface.StreamType = slotBoard.Variables("ASI2 Out Mode").CurrentValue.Trim
            End If

            ' Only one radio button is set. Any value other than "En" selects Disable.
            internal = True

            If slotBoard.Variables("Meas En").CurrentValue.Trim = "En" Then
                rdbEnable.Checked = True
            Else
                rdbDisable.Checked = True
            End If

            internal = False

            lblRsBer15min.SetState(slotBoard.Variables("RS Ber 15 min"))
            lblRsBer24hrs.SetState(slotBoard.Variables("RS Ber 24 hrs"))

            ' A value containing "--" is shown as it is. Other values are parsed with the en-US
            ' culture, so "41.27" reads as 41.27 on any machine and is shown as "41.3 °C". If
            ' parsing fails, temp stays 0 and "0.0 °C" is shown.
            Dim value As String = slotBoard.Variables("Board Temp").CurrentValue.Trim
            If value.Contains("--") Then
                lblBoardTemp.Text = value
            Else
                Dim temp As Single
                Single.TryParse(value, NumberStyles.Float, New CultureInfo("En-US"), temp)
                lblBoardTemp.Text = Format(temp, "0.0") & " °C"
            End If

            value = slotBoard.Variables("DSP").CurrentValue.Trim
            lblDSP.Text = value

            value = slotBoard.Variables("FPGA").CurrentValue.Trim
            lblFPGA.Text = value

            value = slotBoard.Variables("CPLD").CurrentValue.Trim
            lblCPLD.Text = value

            value = slotBoard.Variables("RamDisk").CurrentValue.Trim
            lblRamDisk.Text = value

        End If
    End Sub

    ''' <summary>
    ''' Walks the whole control tree, so labels inside router and group panels are also updated.
    ''' </summary>
    Private Sub SetStateLabels(ByVal slotBoard As Board)
        Dim stateLabels As StateLabel() = GetStateLabels(Me)

        For Each label As StateLabel In stateLabels
            Dim menuVar As Board.MenuVariable = slotBoard.Variables(label.VarName)

            If Not menuVar Is Nothing Then
                label.SetState(menuVar)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Searches the container's children, and each child's own children in turn. A label is
    ''' collected only if it is visible.
    ''' </summary>
    Private Function GetStateLabels(ByVal ContainerControl As Control) As StateLabel()
        Dim labelList As New List(Of StateLabel)

        For Each ctrl As Control In ContainerControl.Controls
            If TypeOf ctrl Is StateLabel AndAlso ctrl.Visible = True Then
                labelList.Add(ctrl)
            End If

            ' Any child that has controls is searched, whether or not it is a label.
            If ctrl.Controls.Count Then
                labelList.AddRange(GetStateLabels(ctrl))
            End If
        Next

        Return labelList.ToArray
    End Function

    ''' <summary>
    ''' Draws straight links on the black box router panel with a temporary Graphics object, so the
    ''' lines are not part of the panel's own paint cycle.
    ''' </summary>
    Private Sub DrawBbRouterConnections()
        Dim slotBoard As Board = ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation)

        Dim panelGraphics As System.Drawing.Graphics = trBbPanel.CreateGraphics
        panelGraphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        panelGraphics.InterpolationMode = InterpolationMode.HighQualityBilinear
        Dim pen As New Pen(Color.Black)

        For Each inputPortname As String In BbInputPortNames
            Dim inputPort As InputPort = GetBbInputPortByPortName(inputPortname)
            Dim outputPort As OutputPort = Nothing

            ' An empty source or "Off" counts as unconnected, and the input's colour is made
            ' transparent. A source that names no known output is skipped and no line is drawn.
            If inputPort.ConnectionFrom = "" OrElse inputPort.ConnectionFrom = "Off" Then
                inputPort.PortColor = Color.Transparent
            Else
                For Each outputPortName As String In BbOutputPortNames
                    If outputPortName = inputPort.ConnectionFrom Then
                        outputPort = GetBbOutputPortByPortName(outputPortName)
                        Exit For
                    End If
                Next
                If outputPort Is Nothing Then Continue For

                pen.Color = outputPort.PortColor
                pen.Width = 1
                ' LinkPoint is treated as a screen point and converted to panel coordinates. The
                ' line starts 5 pixels right of the output and ends 5 pixels left of the input.
                ' The input then takes the output's colour.
                panelGraphics.DrawLine(pen, trBbPanel.PointToClient(outputPort.LinkPoint) + New Point(5, 0), trBbPanel.PointToClient(inputPort.LinkPoint) - New Point(5, 0))
                inputPort.PortColor = outputPort.PortColor
                outputPort.PortColored = True
                outputPort.Connected = True
            End If
        Next

        ' The Graphics object and the pen are created here, so both are disposed here after all
        ' the lines are drawn.
        panelGraphics.Dispose()
        pen.Dispose()
    End Sub

#End Region

End Class
