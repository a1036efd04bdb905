' Refreshes a board panel from the mainframe board's variables and lets the user rewire its router
' by dragging from an output port toward an input port. SetSystem reads each input port's source
' from the board, marks which outputs feed something, enables or disables the paired Int and SFP
' interfaces, and fills the state labels, colours and text readouts. A click on an output port
' starts a connection: remote menu acquisition is paused, a reversible rubber-band line follows
' the mouse, and EscapeConnecting erases the line and resumes acquisition. Painting the router
' panel only starts a timer, and the timer's tick draws the link lines.
Imports System.ComponentModel

Partial Public Class DTX2TPanel
    Inherits GraphicPanel

#Region " Methods "

    Public Overrides Sub SetSystem()
        MyBase.SetSystem()

        If Not Me.ParentSlotPanel.ParentManager.IsDisposed Then
            Dim bd As MyClasses.Mainframe.Board = Me.ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(Me.ParentSlotPanel.BoardLocation)


            ' Connectable sources are filled only on the first call, from each port variable's
            ' discrete value list; running this again would append duplicates to
            ' ConnectableInputs.
            If Me.firstTime Then
                For k As Integer = 0 To Me.InputPortNames.Count - 1
                    Dim portIn As InputPort = Me.GetInputPortByPortName(Me.InputPortNames(k))
                    Dim vr = bd.Variables(portIn.PortName)
                    If vr IsNot Nothing Then
                        For Each val As String In vr.DiscreteProperties.ValuesList
                            portIn.ConnectableInputs.Add(val)
                        Next
                    End If
                Next

                ' Without a "Const" variable on the board, the label's lookup name becomes "Const
                ' ", so SetStateLabels looks it up under that key instead.
                If bd.Variables("Const") Is Nothing Then
                    Me.lblConst.VarName = "Const "
                End If

                Me.firstTime = False
            End If

            'modify internal port connections
            Dim somethingChanged As Boolean = False
            Dim connectedOutput As New List(Of String)
            For k As Integer = 0 To Me.InputPortNames.Count - 1
                Dim inputPort As InputPort = Me.GetInputPortByPortName(Me.InputPortNames(k))
                If inputPort IsNot Nothing AndAlso bd.Variables(inputPort.PortName) IsNot Nothing Then
                    ' The comparison runs before the assignment below so that a changed source can
                    ' be detected and the router repainted further down.
                    If inputPort.ConnectionFrom <> bd.Variables(inputPort.PortName).CurrentValue.Trim Then
                        somethingChanged = True
                    End If
                    inputPort.ConnectionFrom = bd.Variables(inputPort.PortName).CurrentValue.Trim

                    If inputPort.PortName.Contains("Int") Then
                        ' Port names carry their index at position 6, e.g. "Int Tx1".Substring(6)
                        ' gives "1", so the paired output "Int Rx1" is enabled only while "Int
                        ' Tx1" has no source ("None").
                        Dim num As String = inputPort.PortName.Substring(6)
                        Me.GetOutputPortByPortName("Int Rx" & num).Enabled = (inputPort.ConnectionFrom = "None")
                    End If
                End If

                ' Only the first output whose name equals this input's source is marked, then the
                ' search stops; every marked name is collected in connectedOutput for the reset
                ' pass below.
                For Each Port As String In Me.OutputPortNames
                    Dim outputPort As OutputPort = Me.GetOutputPortByPortName(Port)
                    If Port = inputPort.ConnectionFrom Then
                        outputPort.PortColored = True
                        outputPort.Connected = True


                        ' The reverse pairing: once "Int Rx1" feeds something, the input "Int Tx1"
                        ' is disabled so it cannot also be routed.
                        If outputPort.PortName.Contains("Int") Then
                            Dim num As String = outputPort.PortName.Substring(6)
                            Me.GetInputPortByPortName("Int Tx" & num).Enabled = False
                        End If

                        connectedOutput.Add(outputPort.PortName)
                        Exit For
                    End If
                Next
            Next
            For Each Port As String In Me.OutputPortNames
                Dim outputPort As OutputPort = Me.GetOutputPortByPortName(Port)
                If outputPort IsNot Nothing Then
                    ' The output being dragged (ConnectingOutput) is exempt, so a refresh during a
                    ' drag does not uncolour it; every other unlisted output is cleared and its
                    ' paired Int Tx input re-enabled.
                    If Not connectedOutput.Contains(outputPort.PortName) AndAlso outputPort IsNot Me.ConnectingOutput Then
                        outputPort.PortColored = False
                        outputPort.Connected = False

                        If outputPort.PortName.Contains("Int Rx") Then
                            Dim num As String = outputPort.PortName.Substring(6)
                            Me.GetInputPortByPortName("Int Tx" & num).Enabled = True
                        End If
                    End If
                End If
            Next

            ' Receive-side interfaces follow whether their port is connected, while transmit-side
            ' ones follow whether the port has a non-transparent colour.
            Me.Sfp1InputPortInterface.Enabled = Me.SfpRx1Port.Connected
            Me.lblSfpRx1State.Enabled = Me.SfpRx1Port.Connected
            Me.Sfp2InputPortInterface.Enabled = Me.SfpRx2Port.Connected
            Me.lblSfpRx2State.Enabled = Me.SfpRx2Port.Connected

            Me.Sfp1OutputPortInterface.Enabled = (Me.SfpTx1Port.PortColor <> Color.Transparent)
            Me.lblSfpTx1State.Enabled = (Me.SfpTx1Port.PortColor <> Color.Transparent)
            Me.Sfp2OutputPortInterface.Enabled = (Me.SfpTx2Port.PortColor <> Color.Transparent)
            Me.lblSfpTx2State.Enabled = (Me.SfpTx2Port.PortColor <> Color.Transparent)

            Me.Int1InputPortInterface.Enabled = (Me.IntRx1Port.Connected)
            Me.lblInt1StateRx.Visible = (Me.IntRx1Port.Connected)
            Me.Int2InputPortInterface.Enabled = (Me.IntRx2Port.Connected)
            Me.lblInt2StateRx.Visible = (Me.IntRx2Port.Connected)

            Me.Int1OutputPortInterface.Enabled = (Me.IntTx1Port.PortColor <> Color.Transparent)
            Me.lblInt1StateTx.Visible = (Me.IntTx1Port.PortColor <> Color.Transparent)
            Me.Int2OutputPortInterface.Enabled = (Me.IntTx2Port.PortColor <> Color.Transparent)
            Me.lblInt2StateTx.Visible = (Me.IntTx2Port.PortColor <> Color.Transparent)

            If somethingChanged Then
                ' Hiding and re-showing the panel forces a repaint, which starts
                ' tmrPaintConnections and so redraws the links for the new routing.
                Me.trPanel.Visible = False
                Me.trPanel.Visible = True
            End If

            Me.SetStateLabels(bd)

            ' Any value other than "Dis" counts as enabled and turns the panel yellow.
            If bd.Variables("PF SL1").CurrentValue.Trim = "Dis" Then
                Me.pnlSL1.BackColor = Color.Gainsboro
                Me.pnlSL1.BackColor2 = Color.DarkGray
            Else
                Me.pnlSL1.BackColor = Color.Yellow
                Me.pnlSL1.BackColor2 = Color.YellowGreen
            End If
            If bd.Variables("PF SL2").CurrentValue.Trim = "Dis" Then
                Me.pnlSL2.BackColor = Color.Gainsboro
                Me.pnlSL2.BackColor2 = Color.DarkGray
            Else
                Me.pnlSL2.BackColor = Color.Yellow
                Me.pnlSL2.BackColor2 = Color.YellowGreen
            End If

            ' "En" shows SFN; any other value, including an empty one, shows MFN.
            If bd.Variables("SFN").CurrentValue.Trim = "En" Then
                Me.pnlSfnMode.Text = "SFN"
            Else
                Me.pnlSfnMode.Text = "MFN"
            End If

            Dim ts As String = bd.Variables("Board Temp").CurrentValue.Trim
            ' A "--" placeholder is shown as it is, with the same five-space indent as a number.
            If ts.Contains("--") Then
                Me.lblBoardTemp.Text = StrDup(5, " ") & ts
            Else
                Dim f As Single
                ' The text is parsed with en-US rules (period as decimal point); if parsing fails
                ' f is 0, so "0.0 °C" is shown. For example "42.57" becomes "     42.6 °C".
                Single.TryParse(ts, Globalization.NumberStyles.Float, New Globalization.CultureInfo("En-US"), f)
                Me.lblBoardTemp.Text = StrDup(5, " ") & Format(f, "0.0") & " °C"
            End If

            ts = bd.Variables("DSP").CurrentValue.Trim
            Me.lblDSP.Text = ts

            ts = bd.Variables("FPGA").CurrentValue.Trim
            Me.lblFPGA.Text = ts

            ts = bd.Variables("CPLD").CurrentValue.Trim
            Me.lblCPLD.Text = ts

            ts = bd.Variables("RamDisk").CurrentValue.Trim
            Me.lblRamDisk.Text = ts

        End If
    End Sub

    Private Sub sbtModulator_Click(sender As Object, e As EventArgs) Handles sbtModulator.Click
        Me.ShowSetPanel("Modulator", New String() {"DVB-T", "Cell Id", "DVB-H"}, Nothing)
    End Sub

    Private Sub sbtPacketFilter_Click(sender As Object, e As EventArgs) Handles sbtPacketFilter.Click
        Me.ShowSetPanel("Packet Filter", "Packet Filter", Nothing)
    End Sub

    Private Sub sbtSFN_Click(sender As Object, e As EventArgs) Handles sbtSFN.Click
        Me.ShowSetPanel("SFN", "Delay", Nothing)
    End Sub

    Private Sub sbtRfPart_Click(sender As Object, e As EventArgs) Handles sbtRfPart.Click
        Me.ShowSetPanel("RF Part", "RF Settings", New List(Of String) From {"NL Precorrector"})
    End Sub

    Private Sub sbtPrecorrector_Click(sender As Object, e As EventArgs) Handles sbtPrecorrector.Click
        Me.ShowSetPanel("NL Precorrector", "NL Precorrector", Nothing)
    End Sub

    Private Sub sbtGPS_Click(sender As Object, e As EventArgs) Handles sbtGPS.Click
        Me.ShowSetPanel("GPS", "GPS", Nothing)
    End Sub

#Region " Router management "

    ''' <summary>
    ''' Starting a connection cancels any drag in progress, pauses remote menu acquisition until
    ''' EscapeConnecting resumes it, and keeps the port colour for drawing the rubber-band line.
    ''' </summary>
    Private Sub OutputPort_PortClick(ByVal sender As OutputPort)
        If Not MyBase.ReadOnly Then
            If Me.Connecting Then
                Me.EscapeConnecting()
            End If
            Me.ParentSlotPanel.ParentManager.StopRemoteMenuAcquisition()
            sender.PortColored = True
            Me.tempColor = sender.PortColor
            Me.ConnectingOutput = sender
            Me.Connecting = True
        End If
    End Sub

    Private Sub InputPort_PortMouseEnter(ByVal sender As InputPort)
        If Not MyBase.ReadOnly Then
            ' While dragging, a target qualifies if it has no source or is an SL port (those can
            ' be re-routed while connected), and only if the dragged output's name is in its
            ' connectable list.
            If Me.Connecting AndAlso (sender.ConnectionFrom = "None" Or sender.PortName.StartsWith("SL")) Then
                If sender.ConnectableInputs.Contains(Me.ConnectingOutput.PortName) Then

                    Me.DrawReversibleLine(sender.LinkPoint)
                    sender.ShowToolTip("Click to make connection.")
                    sender.PortCursor = Cursors.Hand
                End If

            ElseIf Not Me.Connecting AndAlso sender.ConnectionFrom <> "None" AndAlso Not sender.PortName.StartsWith("SL") Then
                sender.ShowToolTip("Click to release connection.")
                sender.PortCursor = Cursors.Hand
            End If
        End If
    End Sub

    Private Sub InputPort_PortMouseLeave(ByVal sender As InputPort)
        If Not MyBase.ReadOnly Then
            sender.HideToolTip()
            sender.PortCursor = Cursors.Default
        End If
    End Sub


    Private Sub trPanel_MouseMove(sender As Object, e As MouseEventArgs) Handles trPanel.MouseMove
        If Me.Connecting Then
            ' ControlPaint draws in screen coordinates, so the mouse location is converted from
            ' trPanel's client coordinates first.
            Me.DrawReversibleLine(Me.trPanel.PointToScreen(e.Location))
        End If
    End Sub

    Private Sub pnlRouter_MouseClick(sender As Object, e As MouseEventArgs) Handles pnlRouter.MouseClick
        ' Clicking empty router space cancels the drag.
        If Me.Connecting Then
            Me.EscapeConnecting()
        End If
    End Sub

    Private Sub trPanel_MouseClick(sender As Object, e As MouseEventArgs) Handles trPanel.MouseClick
        If Me.Connecting Then
            Me.EscapeConnecting()
        End If
    End Sub


    Private Sub trPanel_Paint(sender As Object, e As PaintEventArgs) Handles trPanel.Paint
        ' Drawing is deferred to the timer tick, so paints that arrive before the tick lead to one
        ' redraw.
        Me.tmrPaintConnections.Start()
    End Sub

    Private Sub tmrPaintConnections_Tick(sender As Object, e As EventArgs) Handles tmrPaintConnections.Tick
        Me.tmrPaintConnections.Stop()
        If trPanel.IsDisposed Then Exit Sub ' the panel's own timers outlive it: nothing disposes them
        Me.DrawRouterConnections()
    End Sub

#End Region

    Private Sub DTX2TPanel_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Centres Panel1 horizontally when there is room, e.g. Width 800 and Panel1 600 give Left
        ' 100; otherwise it is pinned to the left edge.
        If Me.Width > Me.Panel1.Width Then
            Me.Panel1.Left = CInt((Me.Width - Me.Panel1.Width) / 2)
        Else
            Me.Panel1.Left = 0
        End If
    End Sub


#Region " Connecting routines "

    Private Sub DrawReversibleLine(ByVal endPoint As Point)
        ' Reversible lines are drawn by inverting pixels, so redrawing the previous line erases
        ' it; Point.Empty in oldEndPoint marks that no line is on screen.
        If Not Me.oldEndPoint.IsEmpty Then
            Me.RemoveReversibleLine()
        End If
        If Me.ConnectingOutput IsNot Nothing Then
            ControlPaint.DrawReversibleLine(Me.ConnectingOutput.LinkPoint, endPoint, Me.tempColor)
        End If
        Me.oldEndPoint = endPoint
    End Sub
    Private Sub RemoveReversibleLine()
        If Me.ConnectingOutput IsNot Nothing Then
            ' Drawing the same segment again with the same colour restores the pixels under it.
            ControlPaint.DrawReversibleLine(Me.ConnectingOutput.LinkPoint, Me.oldEndPoint, Me.tempColor)
        End If
        Me.oldEndPoint = Point.Empty
    End Sub

    Protected Overrides Sub EscapeConnecting()
        Me.Connecting = False

        If Not Me.oldEndPoint.IsEmpty Then
            Me.RemoveReversibleLine()
        End If
        If Me.ConnectingOutput IsNot Nothing Then
            ' The output keeps its colour only if SetSystem has marked it Connected; otherwise the
            ' highlight from the click is dropped.
            If Not Me.ConnectingOutput.Connected Then
                Me.ConnectingOutput.PortColored = False
            End If
            Me.ConnectingOutput = Nothing
        End If

        Me.ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
    End Sub
#End Region

    ''' <summary>
    ''' Searches only the direct children of pnlRouter, and returns Nothing when no port has that
    ''' name.
    ''' </summary>
    Private Function GetInputPortByPortName(ByVal PortName As String) As InputPort
        For Each ctrl As Control In Me.pnlRouter.Controls
            If TypeOf ctrl Is InputPort AndAlso CType(ctrl, InputPort).PortName = PortName Then
                Return CType(ctrl, InputPort)
            End If
        Next
        Return Nothing
    End Function
    Private Function GetOutputPortByPortName(ByVal PortName As String) As OutputPort
        For Each ctrl As Control In Me.pnlRouter.Controls
            If TypeOf ctrl Is OutputPort AndAlso CType(ctrl, OutputPort).PortName = PortName Then
                Return CType(ctrl, OutputPort)
            End If
        Next
        Return Nothing
    End Function

    Private Sub SetStateLabels(ByVal Board As MyClasses.Mainframe.Board)
        For Each Lbl As StateLabel In Me.GetStateLabels(Me)
            ' Labels whose VarName has no board variable keep their current state.
            Dim vr = Board.Variables(Lbl.VarName)
            If vr IsNot Nothing Then
                Lbl.SetState(vr)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Depth-first walk through every nested container, returning each StateLabel found at any
    ''' depth.
    ''' </summary>
    Private Function GetStateLabels(ByVal ContainerControl As Control) As StateLabel()

        Dim lbls As New List(Of StateLabel)
        For Each ctrl As Control In ContainerControl.Controls
            If TypeOf ctrl Is StateLabel Then
                lbls.Add(CType(ctrl, StateLabel))
            End If
            If ctrl.Controls.Count <> 0 Then
                lbls.AddRange(Me.GetStateLabels(ctrl))
            End If
        Next

        Return lbls.ToArray

    End Function

#End Region

#Region " Designer "

#End Region

    Private Sub DrawRouterConnections()
        ' Ports are passed in the order of the name lists; a name with no matching control yields
        ' a Nothing entry.
        DrawRouterLinks(trPanel, InputPortNames.Select(AddressOf GetInputPortByPortName), OutputPortNames.Select(AddressOf GetOutputPortByPortName))
    End Sub

End Class
