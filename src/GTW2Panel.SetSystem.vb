' Mirrors one gateway board's live menu variables onto a routing panel and lets the user drag
' connections between its output and input ports. InitializePanel runs once from the constructor:
' it records every port name and wires the port events. SetSystem reads the board's variables on
' each refresh to update labels, port links, VC tags and indicators. The firstTime flag limits
' some of that work to the first pass. The port click, hover and mouse handlers share Connecting
' and ConnectingOutput for the connection gesture. The trPanel paint, timer and
' DrawRouterConnections redraw the link lines.
Imports System.Globalization
Imports MyClasses.Mainframe
Imports MyClasses

Partial Public Class GTW2Panel
    Inherits GraphicPanel

#Region "Overloads"
    ''' <summary>
    ''' Spreads read-only mode to the gateway and GPS buttons and to all fourteen port interface
    ''' controls (SFP 1 to 4 and Int 1 to 3, input and output). Without this, those child controls
    ''' would stay editable while the panel is locked.
    ''' </summary>
    Public Overrides Property [ReadOnly] As Boolean
        Get
            Return MyBase.ReadOnly
        End Get
        Set(value As Boolean)
            MyBase.ReadOnly = value
            sbtGateway.Enabled = Not value
            sbtGPS.Enabled = Not value

            Sfp1InputPortInterface.ReadOnly = value
            Sfp2InputPortInterface.ReadOnly = value
            Sfp3InputPortInterface.ReadOnly = value
            Sfp4InputPortInterface.ReadOnly = value
            Int1InputPortInterface.ReadOnly = value
            Int2InputPortInterface.ReadOnly = value
            Int3InputPortInterface.ReadOnly = value

            Sfp1OutputPortInterface.ReadOnly = value
            Sfp2OutputPortInterface.ReadOnly = value
            Sfp3OutputPortInterface.ReadOnly = value
            Sfp4OutputPortInterface.ReadOnly = value
            Int1OutputPortInterface.ReadOnly = value
            Int2OutputPortInterface.ReadOnly = value
            Int3OutputPortInterface.ReadOnly = value
        End Set
    End Property

    ''' <summary>
    ''' The two name lists must exist before InitializePanel fills them. InitializeComponent must
    ''' run first, because InitializePanel walks pnlRouter.Controls and the interface controls it
    ''' creates.
    ''' </summary>
    Public Sub New(parent As SlotPanel)
        MyBase.New(parent)
        OutputPortNames = New List(Of String)
        InputPortNames = New List(Of String)
        firstTime = True
        internal = False

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        InitializePanel()

        ' Runs after InitializePanel, so the pnlTableOut added there is included.
        DoubleBufferControls(Me)
    End Sub

    Public Overrides Sub SetSystem()
        MyBase.SetSystem()
        ' Skips the whole refresh once the owning manager is disposed, so no board lookup happens
        ' after teardown.
        If Not ParentSlotPanel.ParentManager.IsDisposed Then
            Dim Gtw22Board As Board = ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation)
            Dim buffer As String = Gtw22Board.Variables("Board Temp").CurrentValue.Trim
            ' A value containing "--" is shown as-is. Otherwise the value is parsed with en-US
            ' rules so "." is always the decimal separator, whatever the machine locale is.
            If buffer.Contains("--") Then
                lblBoardTemp.Text = StrDup(5, " ") + buffer
            Else
                Dim tempFloat As Single
                ' If parsing fails, tempFloat stays 0 and the label shows "0.0 °C". For example,
                ' "42.37" becomes "     42.4 °C".
                Single.TryParse(buffer, NumberStyles.Float, New CultureInfo("En-US"), tempFloat)
                lblBoardTemp.Text = StrDup(5, " ") + Format(tempFloat, "0.0") + " °C"
            End If

            buffer = Gtw22Board.Variables("DSP").CurrentValue.Trim
            lblDSP.Text = buffer
            Dim DSPRevision As New FirmwareRevision(buffer)
            buffer = Gtw22Board.Variables("FPGA").CurrentValue.Trim
            lblFPGA.Text = buffer
            buffer = Gtw22Board.Variables("CPLD").CurrentValue.Trim
            lblCPLD.Text = buffer
            buffer = Gtw22Board.Variables("RamDisk").CurrentValue.Trim
            lblRamDisk.Text = buffer
            buffer = Gtw22Board.Variables("T2").CurrentValue.Trim
            lblT2.Text = buffer
            buffer = Gtw22Board.Variables("HW").CurrentValue.Trim
            lblHW.Text = buffer

            ' Each input port's list of connectable outputs comes from its variable's discrete
            ' values, and is filled only on the first pass. Later refreshes therefore don't add
            ' duplicates, and the hover handler can test membership.
            If firstTime Then
                For i As Integer = 0 To InputPortNames.Count - 1
                    Dim port As InputPort = GetInputPortByPortName(InputPortNames(i))
                    Dim vr As Board.MenuVariable = Gtw22Board.Variables(port.PortName)
                    If vr IsNot Nothing Then
                        For Each connItem As String In vr.DiscreteProperties.ValuesList
                            port.ConnectableInputs.Add(connItem)
                        Next
                    End If
                Next
            End If
            ' The first pass copies each input's current source from the board and marks the
            ' output it names. The second pass clears every output that no input claimed.
            Dim connectionChangedFlag As Boolean = False
            Dim connectedOutputs As New List(Of String)
            For i As Integer = 0 To InputPortNames.Count - 1
                Dim inputPort As InputPort = GetInputPortByPortName(InputPortNames(i))
                If inputPort IsNot Nothing AndAlso Gtw22Board.Variables(inputPort.PortName) IsNot Nothing Then
                    ' Any input whose source differs from the last refresh sets the flag. The flag
                    ' later forces trPanel to repaint its link lines.
                    If inputPort.ConnectionFrom <> Gtw22Board.Variables(inputPort.PortName).CurrentValue.Trim Then
                        connectionChangedFlag = True
                    End If
                    inputPort.ConnectionFrom = Gtw22Board.Variables(inputPort.PortName).CurrentValue.Trim
                    ' Pairs Int ports by the digit after the six-character prefix. "Int
                    ' Tx2".Substring(6) gives "2", which selects "Int Rx2". That output is enabled
                    ' only while the Tx input has no source ("None").
                    If inputPort.PortName.Contains("Int") Then
                        Dim portNum = inputPort.PortName.Substring(6)
                        Dim outputPort = GetOutputPortByPortName("Int Rx" + portNum)
                        outputPort.Enabled = (inputPort.ConnectionFrom = "None")
                    End If
                End If
                ' Finds the single output whose name equals this input's source, marks it coloured
                ' and connected, and records it in connectedOutputs. If it is an Int Rx output,
                ' the matching Int Tx input is disabled.
                For Each outputPortName As String In OutputPortNames
                    Dim outputPort As OutputPort = GetOutputPortByPortName(outputPortName)
                    If outputPortName = inputPort.ConnectionFrom Then
                        outputPort.PortColored = True
                        outputPort.Connected = True
                        If outputPort.PortName.Contains("Int") Then
                            Dim portNum = outputPort.PortName.Substring(6)
                            Dim inputPort2 = GetInputPortByPortName("Int Tx" + portNum)
                            inputPort2.Enabled = False
                        End If
                        connectedOutputs.Add(outputPort.PortName)
                        Exit For
                    End If
                Next
            Next
            ' Resets each output that no input claimed, except ConnectingOutput. That output is
            ' the one the user is dragging from, so a refresh mid-gesture keeps its highlight.
            ' Freeing an Int Rx output re-enables its paired Int Tx input.
            For Each outputPortName As String In OutputPortNames
                Dim outputPort As OutputPort = GetOutputPortByPortName(outputPortName)
                If outputPort IsNot Nothing Then
                    If Not connectedOutputs.Contains(outputPort.PortName) Then
                        If outputPort IsNot ConnectingOutput Then
                            outputPort.PortColored = False
                            outputPort.Connected = False
                            If outputPort.PortName.Contains("Int Rx") Then
                                Dim portNum = outputPort.PortName.Substring(6)
                                Dim inputPort2 = GetInputPortByPortName("Int Tx" + portNum)
                                inputPort2.Enabled = True
                            End If
                        End If
                    End If
                End If
            Next

            ' Each interface control and its state label are usable only while the related port
            ' carries a connection. Input-side controls read Connected; most output-side controls
            ' read whether the port has a non-transparent colour.
            Sfp1InputPortInterface.Enabled = SfpRx1Port.Connected
            lblSfpRx1State.Enabled = SfpRx1Port.Connected
            Sfp2InputPortInterface.Enabled = SfpRx2Port.Connected
            lblSfpRx2State.Enabled = SfpRx2Port.Connected
            Sfp3InputPortInterface.Enabled = SfpRx3Port.Connected
            lblSfpRx3State.Enabled = SfpRx3Port.Connected
            Sfp4InputPortInterface.Enabled = SfpRx4Port.Connected
            lblSfpRx4State.Enabled = SfpRx4Port.Connected

            Sfp1OutputPortInterface.Enabled = (SfpTx1Port.ConnectionFrom <> "None")
            lblSfpTx1State.Enabled = (SfpTx1Port.PortColor <> Color.Transparent)
            Sfp2OutputPortInterface.Enabled = (SfpTx2Port.PortColor <> Color.Transparent)
            lblSfpTx2State.Enabled = (SfpTx2Port.PortColor <> Color.Transparent)
            Sfp3OutputPortInterface.Enabled = (SfpTx3Port.PortColor <> Color.Transparent)
            lblSfpTx3State.Enabled = (SfpTx3Port.PortColor <> Color.Transparent)
            Sfp4OutputPortInterface.Enabled = (SfpTx4Port.PortColor <> Color.Transparent)
            lblSfpTx4State.Enabled = (SfpTx4Port.PortColor <> Color.Transparent)

            Int1InputPortInterface.Enabled = (IntRx1Port.Connected)
            lblInt1StateRx.Enabled = (IntRx1Port.Connected)
            Int2InputPortInterface.Enabled = IntRx2Port.Connected
            lblInt2StateRx.Enabled = (IntRx2Port.Connected)
            Int3InputPortInterface.Enabled = IntRx3Port.Connected
            lblInt3StateRx.Enabled = (IntRx3Port.Connected)

            Int1OutputPortInterface.Enabled = IntTx1Port.PortColor <> Color.Transparent
            lblInt1StateTx.Visible = IntTx1Port.PortColor <> Color.Transparent
            Int2OutputPortInterface.Enabled = IntTx2Port.PortColor <> Color.Transparent
            lblInt2StateTx.Visible = IntTx2Port.PortColor <> Color.Transparent
            Int3OutputPortInterface.Enabled = IntTx3Port.PortColor <> Color.Transparent
            lblInt3StateTx.Visible = IntTx3Port.PortColor <> Color.Transparent

            ' Reads each interface's "<InterfaceName> DMA VC" variable. "Dis" hides the VC tag.
            ' Any other value is shown with a "VC" prefix, so "3" becomes "VC3". Controls are
            ' found by built names, so the designer names must follow the "Sfp<n>…PortInterface"
            ' pattern.
            For i As Integer = 1 To 4
                Dim currentInputPort As InputPortInterface = GetControlByName("Sfp" & i & "InputPortInterface")
                Dim vcFound As String = Gtw22Board.Variables(currentInputPort.InterfaceName + " DMA VC").CurrentValue.Trim
                If vcFound = "Dis" Then
                    currentInputPort.VCVisible = False
                Else
                    currentInputPort.VCText = "VC" + vcFound
                    currentInputPort.VCVisible = True
                End If
                Dim currentOutputPort As OutputPortInterface = GetControlByName("Sfp" & i & "OutputPortInterface")
                vcFound = Gtw22Board.Variables(currentOutputPort.InterfaceName + " DMA VC").CurrentValue.Trim
                If vcFound = "Dis" Then
                    currentOutputPort.VCVisible = False
                Else
                    currentOutputPort.VCText = "VC" + vcFound
                    currentOutputPort.VCVisible = True
                End If
            Next
            ' Does the same VC tagging for the three Int interfaces, named
            ' "Int<n>InputPortInterface" and "Int<n>OutputPortInterface".
            For i As Integer = 1 To 3
                Dim currentInputPort As InputPortInterface = GetControlByName("Int" & i & "InputPortInterface")
                Dim vcFound As String = Gtw22Board.Variables(currentInputPort.InterfaceName + " DMA VC").CurrentValue.Trim
                If vcFound = "Dis" Then
                    currentInputPort.VCVisible = False
                Else
                    currentInputPort.VCText = "VC" + vcFound
                    currentInputPort.VCVisible = True
                End If
                Dim currentOutputPort As OutputPortInterface = GetControlByName("Int" & i & "OutputPortInterface")
                vcFound = Gtw22Board.Variables(currentOutputPort.InterfaceName + " DMA VC").CurrentValue.Trim
                If vcFound = "Dis" Then
                    currentOutputPort.VCVisible = False
                Else
                    currentOutputPort.VCText = "VC" + vcFound
                    currentOutputPort.VCVisible = True
                End If
            Next

            ' Hiding and re-showing trPanel forces it to repaint. Its Paint handler then restarts
            ' the timer that redraws the connection lines for the new routing.
            If connectionChangedFlag Then
                trPanel.Visible = False
                trPanel.Visible = True
            End If

            Dim basePlpVcFound As String
            ' Six BASE and six LITE PLP slots each take their VC from "BASE DMA <n> VC" and "LITE
            ' DMA <n> VC". The tag panels "pnlBasePlp<n>Vc" and "pnlLitePlp<n>Vc" follow the same
            ' "Dis" rule.
            For i As Integer = 1 To 6
                basePlpVcFound = Gtw22Board.Variables("BASE DMA " & i & " VC").CurrentValue.Trim
                If basePlpVcFound = "Dis" Then
                    GetControlByName("pnlBasePlp" & i & "Vc").Visible = False
                Else
                    GetControlByName("pnlBasePlp" & i & "Vc").Text = "VC" + basePlpVcFound
                    GetControlByName("pnlBasePlp" & i & "Vc").Visible = True
                End If
                Dim litePlpVcFound As String = Gtw22Board.Variables("LITE DMA " & i & " VC").CurrentValue.Trim
                If litePlpVcFound = "Dis" Then
                    GetControlByName("pnlLitePlp" & i & "Vc").Visible = False
                Else
                    GetControlByName("pnlLitePlp" & i & "Vc").Text = "VC" + litePlpVcFound
                    GetControlByName("pnlLitePlp" & i & "Vc").Visible = True
                End If
            Next

            ' PAT, PMT and PCR each light yellow only when both SI and their own variable read
            ' "En". When SI is off, all three are grey whatever their own values are.
            If Gtw22Board.Variables("SI").CurrentValue.Trim = "En" Then
                If Gtw22Board.Variables("PAT").CurrentValue.Trim = "En" Then
                    pnlPAT.BackColor = Color.Yellow
                    pnlPAT.BackColor2 = Color.YellowGreen
                Else
                    pnlPAT.BackColor = Color.Gainsboro
                    pnlPAT.BackColor2 = Color.DarkGray
                End If
                If Gtw22Board.Variables("PMT").CurrentValue.Trim = "En" Then
                    pnlPMT.BackColor = Color.Yellow
                    pnlPMT.BackColor2 = Color.YellowGreen
                Else
                    pnlPMT.BackColor = Color.Gainsboro
                    pnlPMT.BackColor2 = Color.DarkGray
                End If
                If Gtw22Board.Variables("PCR").CurrentValue.Trim = "En" Then
                    pnlPCR.BackColor = Color.Yellow
                    pnlPCR.BackColor2 = Color.YellowGreen
                Else
                    pnlPCR.BackColor = Color.Gainsboro
                    pnlPCR.BackColor2 = Color.DarkGray
                End If
            Else
                pnlPAT.BackColor = Color.Gainsboro
                pnlPAT.BackColor2 = Color.DarkGray
                pnlPMT.BackColor = Color.Gainsboro
                pnlPMT.BackColor2 = Color.DarkGray
                pnlPCR.BackColor = Color.Gainsboro
                pnlPCR.BackColor2 = Color.DarkGray
            End If
            ' Explicit invalidation makes the three panels repaint with the new gradient colours.
            pnlPAT.Invalidate()
            pnlPMT.Invalidate()
            pnlPCR.Invalidate()

            ' Any value other than "En" shows MFN.
            If Gtw22Board.Variables("SFN En").CurrentValue.Trim = "En" Then
                pnlSfnMode.Text = "SFN"
            Else
                pnlSfnMode.Text = "MFN"
            End If

            ' The BASE enable state goes to the table-out settings panel and to every StateLabel
            ' inside pnlBasePlp, and also sets the indicator colour.
            Dim baseState As Boolean = Gtw22Board.Variables("BASE En").CurrentValue.Trim = "En"
            pnlTableOut.T2SettingsPanel1.BaseEnabled = baseState
            For Each basePlpControl As Control In pnlBasePlp.Controls
                If TypeOf basePlpControl Is StateLabel Then
                    basePlpControl.Enabled = baseState
                End If
            Next
            If baseState Then
                pnlBaseIndicator.BackColor = Color.Yellow
                pnlBaseIndicator.BackColor2 = Color.YellowGreen
            Else
                pnlBaseIndicator.BackColor = Color.Gainsboro
                pnlBaseIndicator.BackColor2 = Color.DarkGray
            End If
            pnlBaseIndicator.Invalidate()

            ' Same handling for LITE, using pnlLitePlp and the LITE indicator.
            Dim liteState As Boolean = Gtw22Board.Variables("LITE En").CurrentValue.Trim = "En"
            pnlTableOut.T2SettingsPanel1.LiteEnabled = liteState
            For Each litePlpControl As Control In pnlLitePlp.Controls
                If TypeOf litePlpControl Is StateLabel Then
                    litePlpControl.Enabled = liteState
                End If
            Next
            If liteState Then
                pnlLiteIndicator.BackColor = Color.Yellow
                pnlLiteIndicator.BackColor2 = Color.YellowGreen
            Else
                pnlLiteIndicator.BackColor = Color.Gainsboro
                pnlLiteIndicator.BackColor2 = Color.DarkGray
            End If
            pnlLiteIndicator.Invalidate()

            SetStateLabels(Gtw22Board)

            ' The table-out panel is refreshed only while it is shown. It receives firstTime so it
            ' can tell the first fill from later updates.
            If pnlTableOut.IsShown Then
                pnlTableOut.RefreshTextFileFields(firstTime)
            End If

            For Each grphPanel As SubMenuGraphPanel In SubMenuGraphPanels
                grphPanel.RefreshItems()
            Next

            ' Cleared last, so every step above in this pass still sees the first-time state.
            If firstTime Then firstTime = False
        End If
    End Sub
#End Region

    Private Sub sbtAsiSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MyBase.ShowSetPanel("ASI Switch", "ASW", Nothing)
    End Sub

    Private Sub sbtGateway_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtGateway.Click
        pnlTableOut.Show()
    End Sub

    Private Sub sbtBasePlp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtBasePlp.Click
        ' Gathers the BASE variables in a fixed order: the enable, the PID, then the six VCs. The
        ' set panel titled "BASE PLP" lists them in that order.
        Dim varList As New List(Of MyClasses.Mainframe.Board.MenuVariable)
        Dim Gtw22Board As Board = ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation)
        varList.Add(Gtw22Board.Variables("BASE En"))
        varList.Add(Gtw22Board.Variables("BASE DMA Pid"))
        varList.Add(Gtw22Board.Variables("BASE DMA 1 VC"))
        varList.Add(Gtw22Board.Variables("BASE DMA 2 VC"))
        varList.Add(Gtw22Board.Variables("BASE DMA 3 VC"))
        varList.Add(Gtw22Board.Variables("BASE DMA 4 VC"))
        varList.Add(Gtw22Board.Variables("BASE DMA 5 VC"))
        varList.Add(Gtw22Board.Variables("BASE DMA 6 VC"))
        ShowSetPanel("BASE PLP", varList.ToArray)
    End Sub

    Private Sub sbtLitePlp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtLitePlp.Click
        ' Same as the BASE button, for the LITE variables under the title "LITE PLP".
        Dim varList As New List(Of MyClasses.Mainframe.Board.MenuVariable)
        Dim Gtw22Board As Board = ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation)
        varList.Add(Gtw22Board.Variables("LITE En"))
        varList.Add(Gtw22Board.Variables("LITE DMA Pid"))
        varList.Add(Gtw22Board.Variables("LITE DMA 1 VC"))
        varList.Add(Gtw22Board.Variables("LITE DMA 2 VC"))
        varList.Add(Gtw22Board.Variables("LITE DMA 3 VC"))
        varList.Add(Gtw22Board.Variables("LITE DMA 4 VC"))
        varList.Add(Gtw22Board.Variables("LITE DMA 5 VC"))
        varList.Add(Gtw22Board.Variables("LITE DMA 6 VC"))
        ShowSetPanel("LITE PLP", varList.ToArray)
    End Sub

    Private Sub sbtTsEncapsulator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtTsEncapsulator.Click
        MyBase.ShowSetPanel("TS Encapsulator", "TS Encaps", Nothing)
    End Sub

    Private Sub sbtSFN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtSFN.Click
        MyBase.ShowSetPanel("SFN", "SFN", Nothing)
    End Sub

    Private Sub sbtGPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtGPS.Click
        MyBase.ShowSetPanel("GPS", "GPS", Nothing)
    End Sub


    ''' <summary>
    ''' Starts a connection gesture from the clicked output. Any gesture already in progress is
    ''' cancelled first, and remote menu acquisition is stopped. The output's colour is stored in
    ''' tempColor, and ConnectingOutput and Connecting are set; the hover, mouse-move and click
    ''' handlers read these.
    ''' </summary>
    Private Sub OutputPort_PortClick(sender As OutputPort)
        If MyBase.ReadOnly = False Then
            If Connecting Then
                EscapeConnecting()
            End If
            ParentSlotPanel.ParentManager.StopRemoteMenuAcquisition()
            sender.PortColored = True
            tempColor = sender.PortColor
            ConnectingOutput = sender
            Connecting = True
        End If
    End Sub

    ''' <summary>
    ''' While connecting, an input with no source that lists the chosen output as connectable gets a
    ''' rubber-band line to its LinkPoint, a tooltip and a hand cursor. While not connecting, an
    ''' input that already has a source offers to release it.
    ''' </summary>
    Private Sub InputPort_PortMouseEnter(ByVal sender As InputPort)
        If MyBase.ReadOnly = False Then
            If Connecting AndAlso sender.ConnectionFrom = "None" Then
                If sender.ConnectableInputs.Contains(ConnectingOutput.PortName) Then
                    DrawReversibleLine(sender.LinkPoint)
                    sender.ShowToolTip("Click to make connection.")
                    sender.PortCursor = Cursors.Hand
                End If
            ElseIf Not Connecting AndAlso sender.ConnectionFrom <> "None" Then
                sender.ShowToolTip("Click to release connection.")
                sender.PortCursor = Cursors.Hand
            End If
        End If
    End Sub

    ''' <summary>
    ''' Undoes the hover tooltip and cursor. It is gated on read-only the same way as the enter
    ''' handler.
    ''' </summary>
    Private Sub InputPort_PortMouseLeave(ByVal sender As InputPort)
        If MyBase.ReadOnly = False Then
            sender.HideToolTip()
            sender.PortCursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Redraws the rubber-band line to the pointer. The pointer position is converted to screen
    ''' coordinates first, because the mouse location is relative to trPanel.
    ''' </summary>
    Private Sub trPanel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trPanel.MouseMove
        If Connecting Then
            DrawReversibleLine(trPanel.PointToScreen(e.Location))
        End If
    End Sub


    ''' <summary>
    ''' Clicking empty router space cancels a pending connection.
    ''' </summary>
    Private Sub pnlRouter_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlRouter.MouseClick
        If Connecting Then
            EscapeConnecting()
        End If
    End Sub

    ''' <summary>
    ''' Clicking empty space on trPanel also cancels a pending connection.
    ''' </summary>
    Private Sub trPanel_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trPanel.MouseClick
        If Connecting Then
            EscapeConnecting()
        End If
    End Sub


    ''' <summary>
    ''' Drawing is deferred to the timer, so the lines are drawn after the paint finishes. Several
    ''' paints within one interval lead to a single redraw.
    ''' </summary>
    Private Sub trPanel_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles trPanel.Paint
        tmrPaintConnections.Start()
    End Sub

    Private Sub tmrPaintConnections_Tick(sender As System.Object, e As System.EventArgs) Handles tmrPaintConnections.Tick
        ' Stopping first makes each Start produce exactly one draw.
        tmrPaintConnections.Stop()
        If trPanel.IsDisposed Then Exit Sub ' the panel's own timers outlive it: nothing disposes them
        DrawRouterConnections()
    End Sub

    Private Sub GTW2Panel_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Centres Panel1 horizontally when there is room. For example, a width of 1000 with a
        ' 800-wide Panel1 gives Left = 100. Otherwise Panel1 is pinned to the left edge.
        If Me.Width > Panel1.Width Then
            Panel1.Left = (Me.Width - Panel1.Width) / 2
        Else
            Panel1.Left = 0
        End If
    End Sub

    ''' <summary>
    ''' Walks pnlRouter's children twice, once for output ports and once for input ports. Each pass
    ''' records the port names that SetSystem iterates, and hooks each port's events. The ports are
    ''' found by type, so a port placed outside pnlRouter is ignored.
    ''' </summary>
    Private Sub InitializePanel()
        For Each crl As Control In pnlRouter.Controls
            If TypeOf crl Is OutputPort Then
                Dim currentPort As OutputPort = crl
                OutputPortNames.Add(currentPort.PortName)
                AddHandler currentPort.PortClick, AddressOf OutputPort_PortClick
            End If
        Next
        For Each crl As Control In pnlRouter.Controls
            If TypeOf crl Is InputPort Then
                Dim currentPort As InputPort = crl
                InputPortNames.Add(currentPort.PortName)
                AddHandler currentPort.PortMouseEnter, AddressOf InputPort_PortMouseEnter
                AddHandler currentPort.PortMouseLeave, AddressOf InputPort_PortMouseLeave
                AddHandler currentPort.PortMouseClick, AddressOf InputPort_PortMouseClick
            End If
        Next
        ' All seven input interfaces share one SetClick handler, and all seven output interfaces
        ' share another; the sender tells them apart.
        AddHandler Sfp1InputPortInterface.SetClick, AddressOf InputPortInterface_SetClick
        AddHandler Sfp2InputPortInterface.SetClick, AddressOf InputPortInterface_SetClick
        AddHandler Sfp3InputPortInterface.SetClick, AddressOf InputPortInterface_SetClick
        AddHandler Sfp4InputPortInterface.SetClick, AddressOf InputPortInterface_SetClick
        AddHandler Int1InputPortInterface.SetClick, AddressOf InputPortInterface_SetClick
        AddHandler Int2InputPortInterface.SetClick, AddressOf InputPortInterface_SetClick
        AddHandler Int3InputPortInterface.SetClick, AddressOf InputPortInterface_SetClick
        AddHandler Sfp1OutputPortInterface.SetClick, AddressOf OutputPortInterface_SetClick
        AddHandler Sfp2OutputPortInterface.SetClick, AddressOf OutputPortInterface_SetClick
        AddHandler Sfp3OutputPortInterface.SetClick, AddressOf OutputPortInterface_SetClick
        AddHandler Sfp4OutputPortInterface.SetClick, AddressOf OutputPortInterface_SetClick
        AddHandler Int1OutputPortInterface.SetClick, AddressOf OutputPortInterface_SetClick
        AddHandler Int2OutputPortInterface.SetClick, AddressOf OutputPortInterface_SetClick
        AddHandler Int3OutputPortInterface.SetClick, AddressOf OutputPortInterface_SetClick
        ' The table-out panel is created hidden and unanchored. The gateway button shows it, and
        ' SetSystem refreshes it only while it is shown.
        pnlTableOut = New TableOutPanel(ParentSlotPanel)
        pnlTableOut.Anchor = AnchorStyles.None
        pnlTableOut.Visible = False
        Me.Controls.Add(pnlTableOut)
    End Sub

End Class
