' Draws a board's signal router and status on its slot panel, and lets the user link output ports
' to input ports. The constructor collects port names from pnlRouter and wires the port and
' interface events. SetSystem reads the board's variables through the parent manager and redraws
' the links, the enabled interfaces, the TS or BTS path, the SFN/MFN mode and the version and
' temperature labels. Clicking an output sets Connecting, ConnectingOutput and tempColor. Entering
' a free input then previews the link if the input allows that output. While ReadOnly is set, the
' set buttons and port interfaces are disabled and the port handlers return at once.
Partial Public Class DTX2IPanel
    Inherits GraphicPanel

#Region " Constructor "

    Public Sub New(ByVal parent As SlotPanel)
        MyBase.New(parent)

        InitializeComponent()

        ' Fill PortNames list
        Dim ctrl As Control
        ' Walks the router panel twice, first for outputs and then for inputs, so each name list
        ' holds only its own kind of port; SetSystem later resolves every name back to its control
        ' through these lists.
        For Each ctrl In pnlRouter.Controls
            If TypeOf ctrl Is OutputPort Then
                Dim port As OutputPort = ctrl
                OutputPortNames.Add(port.PortName)
                AddHandler port.PortClick, AddressOf OutputPort_PortClick
            End If
        Next
        For Each ctrl In pnlRouter.Controls
            If TypeOf ctrl Is InputPort Then
                Dim port As InputPort = ctrl
                InputPortNames.Add(port.PortName)
                AddHandler port.PortMouseEnter, AddressOf InputPort_PortMouseEnter
                AddHandler port.PortMouseLeave, AddressOf InputPort_PortMouseLeave
                AddHandler port.PortMouseClick, AddressOf InputPort_PortMouseClick
            End If
        Next

        ' All four input interfaces share one SetClick handler, and all four output interfaces
        ' share another.
        AddHandler Sfp1InputPortInterface.SetClick, AddressOf InputPortInterface_SetClick
        AddHandler Sfp2InputPortInterface.SetClick, AddressOf InputPortInterface_SetClick
        AddHandler Int1InputPortInterface.SetClick, AddressOf InputPortInterface_SetClick
        AddHandler Int2InputPortInterface.SetClick, AddressOf InputPortInterface_SetClick
        AddHandler Sfp1OutputPortInterface.SetClick, AddressOf OutputPortInterface_SetClick
        AddHandler Sfp2OutputPortInterface.SetClick, AddressOf OutputPortInterface_SetClick
        AddHandler Int1OutputPortInterface.SetClick, AddressOf OutputPortInterface_SetClick
        AddHandler Int2OutputPortInterface.SetClick, AddressOf OutputPortInterface_SetClick

        DoubleBufferControls(Me)

    End Sub

#End Region

#Region " Read Only "

    ''' <summary>
    ''' Setting this disables every set-panel button and passes the same flag to the eight port
    ''' interfaces; the port event handlers read MyBase.ReadOnly to refuse connection edits.
    ''' </summary>
    Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return MyBase.ReadOnly
        End Get
        Set(ByVal Value As Boolean)
            MyBase.ReadOnly = Value

            sbtAsiSwitch.Enabled = Not Value
            sbtModulator.Enabled = Not Value
            sbtLayerA.Enabled = Not Value
            sbtLayerB.Enabled = Not Value
            sbtLayerC.Enabled = Not Value
            sbtSFN.Enabled = Not Value
            sbtRfPart.Enabled = Not Value
            sbtPrecorrector.Enabled = Not Value
            sbtGPS.Enabled = Not Value

            Sfp1InputPortInterface.ReadOnly = Value
            Sfp2InputPortInterface.ReadOnly = Value
            Int1InputPortInterface.ReadOnly = Value
            Int2InputPortInterface.ReadOnly = Value
            Sfp1OutputPortInterface.ReadOnly = Value
            Sfp2OutputPortInterface.ReadOnly = Value
            Int1OutputPortInterface.ReadOnly = Value
            Int2OutputPortInterface.ReadOnly = Value

        End Set
    End Property

#End Region

#Region " Set System "

    ''' <summary>
    ''' Guards the one-time fill of each input port's ConnectableInputs, so the list is built on the
    ''' first SetSystem call and not on every refresh.
    ''' </summary>
    Dim firstTime As Boolean = True

    ' This procedure is used to adapt interface to latest data read from card
    ' Only use the visible slotPanel controls, the hidden data controls will be initialized when they are reachable
    Public Overrides Sub SetSystem()

        ' The base refresh runs before this panel reads the board's variables.
        MyBase.SetSystem()

        '' Fetch latest Mainframe from SlotPanel.ParentManager
        If Not ParentSlotPanel.ParentManager.IsDisposed Then

            ' Fetch specific board object and variables
            Dim Board As MyClasses.Mainframe.Board = ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation)


            ' Each input port has a board variable of the same name, and that variable's discrete
            ' values list the output names the port may take; InputPort_PortMouseEnter checks
            ' against this list before it previews a link.
            If firstTime Then

                For i As Integer = 0 To InputPortNames.Count - 1

                    Dim inputPort As InputPort = GetInputPortByPortName(InputPortNames.Item(i))
                    Dim var As MyClasses.Mainframe.Board.MenuVariable = Board.Variables(inputPort.PortName)
                    If var IsNot Nothing Then
                        Dim allowedValues As String() = var.DiscreteProperties.ValuesList

                        For Each allowedValue In allowedValues
                            inputPort.ConnectableInputs.Add(allowedValue)
                        Next
                    End If

                Next

                firstTime = False

            End If

            ' Becomes True when any input's stored source differs from the board value, and then
            ' triggers the router redraw near the end.
            Dim somethingChanged As Boolean = False

            ''''IN/OUT Connection Address 
            Dim ConnectedOutputPorts As New List(Of String)

            '' Find all set input ports
            For inner As Integer = 0 To InputPortNames.Count - 1
                ' Copies each input's current source from the board, trimmed, into ConnectionFrom;
                ' "None" means the input is unconnected.
                Dim inputPort As InputPort = GetInputPortByPortName(InputPortNames.Item(inner))
                If inputPort IsNot Nothing Then
                    Dim portVar As MyClasses.Mainframe.Board.MenuVariable = Board.Variables(inputPort.PortName)
                    If portVar IsNot Nothing Then
                        If inputPort.ConnectionFrom <> portVar.CurrentValue.Trim Then somethingChanged = True
                        inputPort.ConnectionFrom = portVar.CurrentValue.Trim
                    End If

                    ' Substring(6) takes the text from the seventh character on, so "Int Tx2"
                    ' gives "2"; output "Int Rx2" is then enabled only while that input's source
                    ' is "None".
                    If inputPort.PortName.Contains("Int") Then
                        Dim portNumber As String = inputPort.PortName.Substring(6)
                        GetOutputPortByPortName("Int Rx" & portNumber).Enabled = (inputPort.ConnectionFrom = "None")

                    End If
                End If

                ' Finds the output named by this input's source, marks it colored and connected,
                ' and records it so the reset loop below leaves it alone; Exit For stops at the
                ' first match.
                For Each _outputPortName As String In OutputPortNames
                    Dim outputPort As OutputPort = GetOutputPortByPortName(_outputPortName)
                    If _outputPortName = inputPort.ConnectionFrom Then
                        '' Link output port with input port
                        outputPort.PortColored = True
                        outputPort.Connected = True
                        ' A linked internal output, for example "Int Rx1", disables input "Int
                        ' Tx1" by the same Substring(6) numbering.
                        If outputPort.PortName.Contains("Int") Then
                            Dim portNumber As String = outputPort.PortName.Substring(6)
                            GetInputPortByPortName("Int Tx" & portNumber).Enabled = False
                        End If
                        '' Add to connected output ports list
                        ConnectedOutputPorts.Add(outputPort.PortName)
                        Exit For
                    End If
                Next
            Next

            '' Reset all unset output ports
            For Each _OutputPortName As String In OutputPortNames
                Dim _OutputPort = GetOutputPortByPortName(_OutputPortName)
                ' Outputs that no input references are cleared, except ConnectingOutput, so a link
                ' the user is still drawing keeps its color across a refresh.
                If _OutputPort IsNot Nothing AndAlso Not ConnectedOutputPorts.Contains(_OutputPort.PortName) AndAlso _OutputPort IsNot ConnectingOutput Then
                    _OutputPort.PortColored = False
                    _OutputPort.Connected = False


                    ' An unlinked internal Rx output makes its matching Tx input selectable again,
                    ' which undoes the disable above.
                    If _OutputPort.PortName.Contains("Int Rx") Then
                        Dim portNumber As String = _OutputPort.PortName.Substring(6)
                        GetInputPortByPortName("Int Tx" & portNumber).Enabled = True

                    End If
                End If
            Next

            ' Rx interfaces follow whether their port is linked, while Tx interfaces follow
            ' whether their port has a non-transparent color; SFP labels are enabled or disabled,
            ' and internal-link labels are shown or hidden.
            Sfp1InputPortInterface.Enabled = SfpRx1Port.Connected
            lblSfpRx1State.Enabled = SfpRx1Port.Connected

            Sfp2InputPortInterface.Enabled = SfpRx2Port.Connected
            lblSfpRx2State.Enabled = SfpRx2Port.Connected

            Sfp1OutputPortInterface.Enabled = (SfpTx1Port.PortColor <> Color.Transparent)
            lblSfpTx1State.Enabled = (SfpTx1Port.PortColor <> Color.Transparent)

            Sfp2OutputPortInterface.Enabled = (SfpTx2Port.PortColor <> Color.Transparent)
            lblSfpTx2State.Enabled = (SfpTx2Port.PortColor <> Color.Transparent)

            Int1InputPortInterface.Enabled = IntRx1Port.Connected
            lblInt1StateRx.Visible = IntRx1Port.Connected

            Int2InputPortInterface.Enabled = IntRx2Port.Connected
            lblInt2StateRx.Visible = IntRx2Port.Connected

            Int1OutputPortInterface.Enabled = (IntTx1Port.PortColor <> Color.Transparent)
            lblInt1StateTx.Visible = (IntTx1Port.PortColor <> Color.Transparent)

            Int2OutputPortInterface.Enabled = (IntTx2Port.PortColor <> Color.Transparent)
            lblInt2StateTx.Visible = (IntTx2Port.PortColor <> Color.Transparent)

            ' Hiding and then showing the router panel makes it repaint, so changed links are
            ' redrawn only when some input's source actually changed.
            If somethingChanged Then
                trPanel.Visible = False
                trPanel.Visible = True
            End If

            ' ************  IOP Style  **********
            If Board.Variables("Format").CurrentValue.Trim = "TS" Then
                BtsArrow.Visible = False
                BtsLine.Visible = False
                pnlAroundLayers.Visible = False
                lblBTS.Visible = False

                Ts1Arrow.Visible = True
                Ts1Line.Visible = True
                Ts2Arrow.Visible = True
                Ts2Line.Visible = True
                Ts3Arrow.Visible = True
                Ts3Line.Visible = True

                lblTS1.Visible = True
                lblTS2.Visible = True
                lblTS3.Visible = True

            Else
                Ts1Arrow.Visible = False
                Ts1Line.Visible = False
                Ts2Arrow.Visible = False
                Ts2Line.Visible = False
                Ts3Arrow.Visible = False
                Ts3Line.Visible = False

                lblTS1.Visible = False
                lblTS2.Visible = False
                lblTS3.Visible = False

                BtsArrow.Visible = True
                BtsLine.Visible = True
                pnlAroundLayers.Visible = True
                lblBTS.Visible = True

            End If
            ' *********************************

            ' ************** MFN -SFN ******************
            If Board.Variables("SFN En").CurrentValue.Trim = "En" Then
                ' Only the exact trimmed value "En" gives SFN; every other value, including an
                ' empty one, gives MFN.
                pnlSfnMode.Text = "SFN"
            Else
                pnlSfnMode.Text = "MFN"
            End If


            ' *********** Board State ************

            Me.SetStateLabels(Board)

            ' A value containing "--" is shown as it is; otherwise it is parsed with en-US rules,
            ' so "41.27" becomes "41.3 °C", and text that does not parse leaves t at 0 and shows
            ' "0.0 °C". Both cases are prefixed with five spaces.
            Dim temp As String = Board.Variables("Board Temp").CurrentValue.Trim
            If temp.Contains("--") Then
                lblBoardTemp.Text = StrDup(5, " ") + temp
            Else
                Dim t As Single
                Single.TryParse(temp, Globalization.NumberStyles.Float, New Globalization.CultureInfo("En-US"), t)
                lblBoardTemp.Text = StrDup(5, " ") + Format(t, "0.0") & " °C"
            End If
            ' The DSP, FPGA, CPLD and RamDisk labels show the board values trimmed, without
            ' formatting.
            Dim value As String = Board.Variables("DSP").CurrentValue.Trim
            lblDSP.Text = value

            value = Board.Variables("FPGA").CurrentValue.Trim
            lblFPGA.Text = value

            value = Board.Variables("CPLD").CurrentValue.Trim
            lblCPLD.Text = value

            value = Board.Variables("RamDisk").CurrentValue.Trim
            lblRamDisk.Text = value
        End If

    End Sub

#End Region

#Region "SET PANELS"

    Private Sub sbtAsiSwitch_Click(sender As Object, e As EventArgs) Handles sbtAsiSwitch.Click
        ' Each button opens a set panel by a fixed title and name. ASI Switch uses "ASW" as its
        ' name, and Modulator passes two names as an array.
        MyBase.ShowSetPanel("ASI Switch", "ASW", Nothing)
    End Sub
    Private Sub sbtModulator_Click(sender As Object, e As EventArgs) Handles sbtModulator.Click
        ShowSetPanel("Modulator", {"Mod Input", "Settings"}, Nothing)
    End Sub

    Private Sub sbtLayerA_Click(sender As Object, e As EventArgs) Handles sbtLayerA.Click
        MyBase.ShowSetPanel("Layer A", "Layer A", Nothing)
    End Sub

    Private Sub sbtLayerB_Click(sender As Object, e As EventArgs) Handles sbtLayerB.Click
        MyBase.ShowSetPanel("Layer B", "Layer B", Nothing)
    End Sub

    Private Sub sbtLayerC_Click(sender As Object, e As EventArgs) Handles sbtLayerC.Click
        MyBase.ShowSetPanel("Layer C", "Layer C", Nothing)
    End Sub

    Private Sub sbtSFN_Click(sender As Object, e As EventArgs) Handles sbtSFN.Click
        MyBase.ShowSetPanel("SFN", "SFN", Nothing)
    End Sub

    Private Sub sbtRfPart_Click(sender As Object, e As EventArgs) Handles sbtRfPart.Click
        ' RF Part is the only button that passes a non-empty list, which holds "NL Precorrector";
        ' the others pass Nothing.
        ShowSetPanel("RF Part", "RF Settings", New List(Of String) From {"NL Precorrector"})
    End Sub

    Private Sub sbtPrecorrector_Click(sender As Object, e As EventArgs) Handles sbtPrecorrector.Click
        MyBase.ShowSetPanel("NL Precorrector", "NL Precorrector", Nothing)
    End Sub
    ''' <summary>
    ''' Opens the same panel as sbtPrecorrector_Click; no Handles clause binds it here.
    ''' </summary>
    Private Sub imbPrecorrector_Click(sender As Object, e As EventArgs)
        MyBase.ShowSetPanel("NL Precorrector", "NL Precorrector", Nothing)
    End Sub

    Private Sub sbtGPS_Click(sender As Object, e As EventArgs) Handles sbtGPS.Click
        MyBase.ShowSetPanel("GPS", "GPS", Nothing)
    End Sub

#End Region

#Region " Connecting "

    ''' <summary>
    ''' Starts a link from the clicked output. Any link already in progress is abandoned first, and
    ''' remote menu acquisition is stopped. The port's color is saved in tempColor, and
    ''' ConnectingOutput and Connecting are set so the input handlers and SetSystem know a link is
    ''' pending.
    ''' </summary>
    Private Sub OutputPort_PortClick(ByVal sender As OutputPort)
        If MyBase.ReadOnly Then Exit Sub

        If Connecting Then EscapeConnecting()
        ParentSlotPanel.ParentManager.StopRemoteMenuAcquisition()
        sender.PortColored = True
        tempColor = sender.PortColor
        ConnectingOutput = sender
        Connecting = True

    End Sub

    Private Sub InputPort_PortMouseEnter(ByVal sender As InputPort)
        If MyBase.ReadOnly Then Exit Sub

        ' While linking, a free input shows the preview line and the hand cursor only if its
        ' ConnectableInputs contains the pending output's name. When not linking, a connected
        ' input offers release, and a free input gets no hint.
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

    End Sub

    ''' <summary>
    ''' Clears the tooltip and cursor that PortMouseEnter may have set; it does nothing while
    ''' read-only.
    ''' </summary>
    Private Sub InputPort_PortMouseLeave(ByVal sender As InputPort)
        If MyBase.ReadOnly Then Exit Sub

        sender.HideToolTip()
        sender.PortCursor = Cursors.Default
    End Sub

#End Region

End Class
