' Refreshes a board's router panel from the mainframe's board menu variables, and lets the user
' wire output ports to input ports by dragging a rubber-band line. SetSystem reads each input
' port's source from the board and marks the matching outputs as connected. It then enables, shows
' and labels the sub-panels, VC tags, laser and statistics panels, and the temperature and version
' labels. A changed connection makes trPanel repaint; its Paint handler starts
' tmrPaintConnections, and the tick runs DrawRouterConnections, which draws the lines and copies
' each output's color onto its input. Connecting, ConnectingOutput, tempColor and oldEndPoint are
' shared by the port handlers, the reversible-line helpers and EscapeConnecting.
Partial Public Class SfpPanel : Inherits GraphicPanel

#Region "Set System"
    Public Overrides Sub SetSystem()

        MyBase.SetSystem()

        ' Every later step reads the board through this manager's mainframe, so a disposed manager
        ' ends the refresh right after the base call.
        If ParentSlotPanel.ParentManager.IsDisposed Then Exit Sub

        Dim currentBoard As MyClasses.Mainframe.Board = ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation)
        ' The board's DSP revision is compared with "10.50" below. It decides whether the Int
        ' ports share one VC variable per port or have separate Rx and Tx variables, and whether
        ' an Int port in use blocks its counterpart.
        Dim BoardDspRevision As String = currentBoard.Variables("DSP").CurrentValue.Trim

        ' Runs once per panel, so repeated refreshes don't append duplicates. Each input port's
        ' ConnectableInputs gets the discrete values of the board variable named after the port.
        ' InputPort_PortMouseEnter later offers a connection only to outputs named in that list.
        If firstTime Then
            For i As Integer = 0 To InputPorts.Length - 1
                Dim variable As MyClasses.Mainframe.Board.MenuVariable = currentBoard.Variables(InputPorts(i).PortName)
                If (variable IsNot Nothing) Then
                    For Each value As String In variable.DiscreteProperties.ValuesList
                        InputPorts(i).ConnectableInputs.Add(value)
                    Next
                End If
            Next
            firstTime = False
        End If

        '======================================================================================================================================================================================
        '   CONNECTIONS
        '======================================================================================================================================================================================

        'DRAW ROUTER CONNECTIONS AND COLOR OUTPUT PORTS

        Dim RedrawNeeded As Boolean = False
        'CONSTRUCT THIS LIST TO DETERMINE THE NON-CONNECTED OUTPUTS
        Dim ConnectedOutputs As New List(Of String)

        ' Only visible input ports that have a board variable are synced. For each one, the
        ' board's current value becomes ConnectionFrom, the name of the output that feeds it.
        For i As Integer = 0 To InputPorts.Length - 1

            If InputPorts(i).Visible AndAlso currentBoard.Variables(InputPorts(i).PortName) IsNot Nothing Then

                Dim var As MyClasses.Mainframe.Board.MenuVariable
                var = currentBoard.Variables(InputPorts(i).PortName)

                ' A source that differs from the stored one means the drawn lines are stale, so
                ' trPanel is repainted after these loops.
                If InputPorts(i) IsNot Nothing AndAlso InputPorts(i).ConnectionFrom <> currentBoard.Variables(InputPorts(i).PortName).CurrentValue.Trim Then
                    RedrawNeeded = True
                End If

                InputPorts(i).ConnectionFrom = currentBoard.Variables(InputPorts(i).PortName).CurrentValue.Trim

                ' On non-XI boards below DSP 10.50, an Int input that has a source disables the
                ' IntRx output with the same suffix. The suffix is the port name from character 6
                ' on: a name such as "Int Tx2" yields "2", so the control is "IntRx2Port", enabled
                ' only while the source is "None".
                If Not currentBoard.BoardName.Contains("XI") AndAlso InputPorts(i).PortName.Contains("Int") AndAlso (RevisionResolver.IsLowerThan(BoardDspRevision, "10.50")) Then
                    Dim IntString As String = InputPorts(i).PortName.Substring(6)
                    DirectCast(GetControlByName("IntRx" & IntString & "Port"), OutputPort).Enabled = (InputPorts(i).ConnectionFrom = "None")
                End If

                ' The first output whose name equals the source is marked colored and connected.
                ' It is also recorded in ConnectedOutputs so that the reset loop below leaves it
                ' alone.
                For Each Port As OutputPort In OutputPorts
                    If Port.PortName = InputPorts(i).ConnectionFrom Then
                        Port.PortColored = True
                        Port.Connected = True
                        ConnectedOutputs.Add(Port.PortName)
                        ' The same rule applies the other way: on those boards an Int output in
                        ' use disables the IntTx input with its suffix, e.g. "Int Rx3" disables
                        ' "IntTx3Port".
                        If Not currentBoard.BoardName.Contains("XI") AndAlso Port.PortName.Contains("Int") AndAlso (RevisionResolver.IsLowerThan(BoardDspRevision, "10.50")) Then
                            Dim IntString As String = Port.PortName.Substring(6)
                            DirectCast(GetControlByName("IntTx" & IntString & "Port"), InputPort).Enabled = False
                        End If

                        Exit For
                    End If
                Next

            End If
        Next

        'COLOR NON-CONNECTED OUTPUT PORTS - CONNECTING OUTPUTS ARE TO BE EXCLUDED
        For Each Port As OutputPort In OutputPorts
            ' Visible outputs that no input names as its source are reset. ConnectingOutput is the
            ' exception and keeps its highlight while the user is still dragging a connection from
            ' it.
            If Port.Visible Then

                If Port IsNot Nothing AndAlso Not ConnectedOutputs.Contains(Port.PortName) AndAlso Port IsNot ConnectingOutput Then
                    Port.PortColored = False
                    Port.Connected = False
                    ' Freeing an "Int Rx" output re-enables the IntTx input with the same suffix,
                    ' undoing the block set above.
                    If Port.PortName.Contains("Int Rx") Then
                        Dim IntString As String = Port.PortName.Substring(6)
                        DirectCast(GetControlByName("IntTx" & IntString & "Port"), InputPort).Enabled = True
                    End If
                End If
            End If

        Next

        'REPAINT ROUTER CONNECTIONS IF NEEDED OR DONE
        If RedrawNeeded Then
            ' Hiding and showing trPanel makes it repaint, which starts the timer that redraws the
            ' connection lines.
            trPanel.Visible = False
            trPanel.Visible = True
        End If

        '======================================================================================================================================================================================
        '   ENABLING
        '======================================================================================================================================================================================

        'STATE LABELS
        SetStateLabels(currentBoard)

        'PANELS ENABLING

        For i As Integer = 0 To 3
            ' The four SFP Rx panels follow their port's Connected flag set above. The loop bounds
            ' are fixed at 0 To 3, so the SFP arrays need at least four entries.
            SfpRxInterfaces(i).Enabled = SfpRxPorts(i).Connected
            SfpRxStates(i).Enabled = SfpRxPorts(i).Connected
            GetControlByName("pnlRxGbE" & CStr(i + 1)).Enabled = SfpRxInterfaces(i).Enabled
        Next

        ' Int Rx state labels are shown or hidden rather than greyed out.
        For i As Integer = 0 To IntRxPorts.Length - 1
            IntRxInterfaces(i).Enabled = IntRxPorts(i).Connected
            IntRxStates(i).Visible = IntRxPorts(i).Connected
        Next

        For i As Integer = 0 To 3
            ' Tx sides are judged by PortColor, which DrawRouterConnections sets to Transparent
            ' for an input without a source and to the source's color otherwise. That method runs
            ' later on the timer, so these checks reflect the last completed drawing pass, not the
            ' ConnectionFrom values assigned above.
            If SfpTxPorts(i).PortColor <> Color.Transparent Then
                SfpTxInterfaces(i).Enabled = True
                SfpTxStates(i).Enabled = True
            Else
                SfpTxInterfaces(i).Enabled = False
                SfpTxStates(i).Enabled = False
            End If
            ' The Tx GbE and laser panels take the same enabled state. The laser section further
            ' down overrides pnlLaser's Enabled when a laser switches on or off.
            GetControlByName("pnlTxGbE" & CStr(i + 1)).Enabled = SfpTxInterfaces(i).Enabled
            GetControlByName("pnlLaser" & CStr(i + 1)).Enabled = SfpTxInterfaces(i).Enabled
        Next

        For i As Integer = 0 To IntTxPorts.Length - 1
            If IntTxPorts(i).PortColor <> Color.Transparent Then
                IntTxInterfaces(i).Enabled = True
                IntTxStates(i).Visible = True
            Else
                IntTxInterfaces(i).Enabled = False
                IntTxStates(i).Visible = False
            End If
        Next

        ' MPA is enabled only when at least one MPA input carries a colored connection and the MPA
        ' output is connected. For example, In2 colored with MpaOutPort unconnected gives False.
        Dim MpaEnabled As Boolean = False
        For i As Integer = 0 To MpaInPorts.Length - 1
            If MpaInPorts(i).PortColor <> Color.Transparent Then
                MpaEnabled = True
                Exit For
            End If
        Next
        If Not MpaOutPort.Connected Then MpaEnabled = False

        pnlMPA.Enabled = MpaEnabled
        lblMpaState.Enabled = MpaEnabled

        ' The flag is reused for the ASI switch, so it is reset first to keep the MPA result from
        ' carrying over.
        MpaEnabled = False
        For i As Integer = 0 To AswInPorts.Length - 1
            If AswInPorts(i).PortColor <> Color.Transparent Then
                MpaEnabled = True
                Exit For
            End If
        Next
        If Not AswOutPort.Connected Then MpaEnabled = False

        pnlASW.Enabled = MpaEnabled

        ' DMA and PCL panels follow only the color of their single input.
        pnlDMA.Enabled = (DmaInPort.PortColor <> Color.Transparent)
        pnlPCL.Enabled = (PclInPort.PortColor <> Color.Transparent)

        'RX/TX INTERFACES VCs
        Dim RxTxIndex As Integer = If(ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation).BoardName.Contains("GbE"), 1, 0)

        ' RxTxIndex is 1 for boards whose name contains "GbE", so these VC loops then skip element
        ' 0 and leave its tag as it was.
        For i As Integer = RxTxIndex To 3

            ' A missing variable or the value "Dis" hides the tag. Otherwise the text becomes "VC"
            ' plus the value, so "3" gives "VC3". Text and visibility are written only when the
            ' text differs from the current one.
            Dim var As MyClasses.Mainframe.Board.MenuVariable = currentBoard.Variables("Rx" & CStr(i + 1) & " DMA VC")
            If var Is Nothing OrElse var.CurrentValue.Trim = "Dis" Then
                SfpRxInterfaces(i).VCVisible = False
            Else
                If SfpRxInterfaces(i).VCText <> "VC" & var.CurrentValue.Trim Then
                    SfpRxInterfaces(i).VCText = "VC" & var.CurrentValue.Trim
                    SfpRxInterfaces(i).VCVisible = True
                End If
            End If
        Next


        For i As Integer = RxTxIndex To 3
            Dim var As MyClasses.Mainframe.Board.MenuVariable = currentBoard.Variables("Tx" & CStr(i + 1) & " DMA VC")
            If var Is Nothing OrElse var.CurrentValue.Trim = "Dis" Then
                SfpTxInterfaces(i).VCVisible = False
            Else
                If SfpTxInterfaces(i).VCText <> "VC" & var.CurrentValue.Trim Then
                    SfpTxInterfaces(i).VCText = "VC" & var.CurrentValue.Trim
                    SfpTxInterfaces(i).VCVisible = True
                End If
            End If
        Next

        ' On XI boards, the Rx tags read "IntN DMA VC" and the single Tx tag reads "Int4 DMA VC".
        ' Other boards below 10.50 share one "IntN DMA VC" between the Rx and Tx tags of port N.
        ' From 10.50 on, each side reads its own "Int RxN" or "Int TxN" variable.
        If Not currentBoard.BoardName.Contains("XI") Then

            If (RevisionResolver.IsLowerThan(BoardDspRevision, "10.50")) Then

                ' The loop is bounded by IntTxPorts.Length yet writes both IntRx and IntTx
                ' interfaces, so both arrays must be at least that long.
                For i As Integer = 0 To IntTxPorts.Length - 1
                    Dim var As MyClasses.Mainframe.Board.MenuVariable = currentBoard.Variables("Int" & CStr(i + 1) & " DMA VC")
                    If var Is Nothing OrElse var.CurrentValue.Trim = "Dis" Then
                        IntRxInterfaces(i).VCVisible = False
                        IntTxInterfaces(i).VCVisible = False
                    Else
                        If IntRxInterfaces(i).VCText <> "VC" & var.CurrentValue.Trim Then
                            IntRxInterfaces(i).VCText = "VC" & var.CurrentValue.Trim
                            IntRxInterfaces(i).VCVisible = True
                            IntTxInterfaces(i).VCText = "VC" & var.CurrentValue.Trim
                            IntTxInterfaces(i).VCVisible = True
                        End If
                    End If
                Next

            Else

                For i As Integer = 0 To IntRxPorts.Length - 1
                    Dim var As MyClasses.Mainframe.Board.MenuVariable = currentBoard.Variables("Int Rx" & CStr(i + 1) & " DMA VC")
                    If var Is Nothing OrElse var.CurrentValue.Trim = "Dis" Then
                        IntRxInterfaces(i).VCVisible = False
                    Else
                        If IntRxInterfaces(i).VCText <> "VC" & var.CurrentValue.Trim Then
                            IntRxInterfaces(i).VCText = "VC" & var.CurrentValue.Trim
                            IntRxInterfaces(i).VCVisible = True
                        End If
                    End If
                Next

                For i As Integer = 0 To IntTxPorts.Length - 1
                    Dim var As MyClasses.Mainframe.Board.MenuVariable = currentBoard.Variables("Int Tx" & CStr(i + 1) & " DMA VC")
                    If var Is Nothing OrElse var.CurrentValue.Trim = "Dis" Then
                        IntTxInterfaces(i).VCVisible = False
                    Else
                        If IntTxInterfaces(i).VCText <> "VC" & var.CurrentValue.Trim Then
                            IntTxInterfaces(i).VCText = "VC" & var.CurrentValue.Trim
                            IntTxInterfaces(i).VCVisible = True
                        End If
                    End If
                Next

            End If

        Else

            ' Values are read without a Nothing check, so on XI boards every "IntN DMA VC" up to
            ' IntRxPorts.Length, plus "Int4 DMA VC", must exist.
            For i As Integer = 0 To IntRxPorts.Length - 1
                Dim CurrentVCValue As String = currentBoard.Variables("Int" & CStr(i + 1) & " DMA VC").CurrentValue.Trim
                If CurrentVCValue = "Dis" Then
                    IntRxInterfaces(i).VCVisible = False
                Else
                    If IntRxInterfaces(i).VCText <> "VC" & CurrentVCValue Then
                        IntRxInterfaces(i).VCText = "VC" & CurrentVCValue
                        IntRxInterfaces(i).VCVisible = True
                    End If
                End If
            Next

            Dim Int4CurrentVCValue As String = currentBoard.Variables("Int4 DMA VC").CurrentValue.Trim
            If Int4CurrentVCValue = "Dis" Then
                IntTxInterfaces(0).VCVisible = False
            Else
                If IntTxInterfaces(0).VCText <> "VC" & Int4CurrentVCValue Then
                    IntTxInterfaces(0).VCText = "VC" & Int4CurrentVCValue
                    IntTxInterfaces(0).VCVisible = True
                End If
            End If

        End If


        'MPA/ASW INPUTS VCs

        For i As Integer = 0 To 5
            ' Six MPA inputs, In1 to In6, are read. The value "Waste" hides the VC tag and greys
            ' out the input label.
            Dim CurrentVCValue As String = currentBoard.Variables("In" & CStr(i + 1) & " VC").CurrentValue.Trim
            If CurrentVCValue = "Waste" Then
                MpaInVC(i).Visible = False
                lblMpaIn(i).Enabled = False
            Else
                If MpaInVC(i).Text <> "VC" & CurrentVCValue Then MpaInVC(i).Text = "VC" & CurrentVCValue
                lblMpaIn(i).Enabled = True
                ' The tag is shown only if pnlMPA was enabled above, so this loop must stay after
                ' the MPA enabling step.
                MpaInVC(i).Visible = pnlMPA.Enabled
            End If
        Next

        For i As Integer = 0 To 2
            ' Of the three ASW inputs, only the exact value "En" enables the state and the label.
            Dim CurrentEnableValue As String = currentBoard.Variables("In" & CStr(i + 1) & " En").CurrentValue.Trim
            If CurrentEnableValue = "En" Then
                AswInStates(i).Enabled = True
                lblAswIn(i).Enabled = True
            Else
                AswInStates(i).Enabled = False
                lblAswIn(i).Enabled = False
            End If
        Next

        ' When the board has no "DMA VC" variable, the DMA input tag is left untouched.
        Dim DmaInVariable As MyClasses.Mainframe.Board.MenuVariable = currentBoard.Variables("DMA VC")

        If DmaInVariable IsNot Nothing Then

            Dim DmaInVCValue As String = DmaInVariable.CurrentValue.Trim

            If DmaInVCValue = "Dis" Then
                pnlDmaInVC.Visible = False
            Else
                If pnlDmaInVC.Text <> "VC" & DmaInVCValue Then
                    pnlDmaInVC.Text = "VC" & DmaInVCValue
                End If
                pnlDmaInVC.Visible = True
            End If

        End If

        'LASER PANELS
        For i As Integer = 1 To 4

            ' For lasers 1 to 4, the panel is shown whenever "Laser N" exists. Color and Enabled
            ' change only on a real transition: "On" while Gainsboro turns GreenYellow and
            ' enabled, "Off" while GreenYellow turns Gainsboro and disabled. Any other value or
            ' color is left as is.
            Dim variable As MyClasses.Mainframe.Board.MenuVariable = currentBoard.Variables("Laser " & CStr(i))
            Dim LasPnl As MyControls.MyPanel = DirectCast(GetControlByName("pnlLaser" & CStr(i)), MyControls.MyPanel)

            If variable IsNot Nothing Then

                If variable.CurrentValue.Trim = "On" AndAlso LasPnl.BackColor = Color.Gainsboro Then
                    LasPnl.BackColor = Color.GreenYellow
                    LasPnl.Enabled = True
                    LasPnl.Invalidate()
                ElseIf variable.CurrentValue.Trim = "Off" AndAlso LasPnl.BackColor = Color.GreenYellow Then
                    LasPnl.BackColor = Color.Gainsboro
                    LasPnl.Enabled = False
                    LasPnl.Invalidate()
                End If

                LasPnl.Visible = True

            Else
                LasPnl.Visible = False

            End If

        Next

        'ETH STATS PANELS

        If ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation).BoardName.ToUpper.Contains("ETH") Then
            ' On boards whose name contains "ETH" in any case, the TxN and LaserN panels show only
            ' when "TxN Mode" contains "Eth", and pnlRxGbeN only when "RxN Mode" does. Running
            ' after the laser section, this overrides the visibility set there.
            For i As Integer = 1 To 4
                Dim var As MyClasses.Mainframe.Board.MenuVariable = currentBoard.Variables("Tx" & CStr(i) & " Mode")
                If var IsNot Nothing Then
                    GetControlByName("pnlTxGbe" & CStr(i)).Visible = var.CurrentValue.Contains("Eth")
                    GetControlByName("pnlLaser" & CStr(i)).Visible = var.CurrentValue.Contains("Eth")
                Else
                    GetControlByName("pnlTxGbe" & CStr(i)).Visible = False
                    GetControlByName("pnlLaser" & CStr(i)).Visible = False
                End If
                Dim var2 As MyClasses.Mainframe.Board.MenuVariable = currentBoard.Variables("Rx" & CStr(i) & " Mode")
                If var2 IsNot Nothing Then
                    GetControlByName("pnlRxGbe" & CStr(i)).Visible = var2.CurrentValue.Contains("Eth")
                Else
                    GetControlByName("pnlRxGbe" & CStr(i)).Visible = False
                End If
            Next
        End If

        '======================================================================================================================================================================================
        '   LABELS
        '======================================================================================================================================================================================

        Dim TempText As String

        ' A temperature containing "--" is passed through as text. Any other value is parsed with
        ' en-US rules, so "41.7" reads the same under any machine culture, and is shown with one
        ' decimal as "     41.7 °C". A failed parse leaves TempVar at 0 and shows "0.0 °C".
        TempText = currentBoard.Variables("Board Temp").CurrentValue.Trim
        If TempText.Contains("--") Then
            lblBoardTemp.Text = StrDup(5, " ") & TempText
        Else
            Dim TempVar As Single
            Single.TryParse(TempText, Globalization.NumberStyles.Float, New Globalization.CultureInfo("En-US"), TempVar)
            lblBoardTemp.Text = StrDup(5, " ") & Format(TempVar, "0.0") & " °C"
        End If

        ' The four version variables are copied as trimmed text without a Nothing check, so each
        ' must exist on the board.
        TempText = currentBoard.Variables("DSP").CurrentValue.Trim
        lblDSP.Text = TempText

        TempText = currentBoard.Variables("FPGA").CurrentValue.Trim
        lblFPGA.Text = TempText

        TempText = currentBoard.Variables("CPLD").CurrentValue.Trim
        lblCPLD.Text = TempText

        TempText = currentBoard.Variables("RamDisk").CurrentValue.Trim
        lblRamDisk.Text = TempText

    End Sub

#End Region

#Region "Connections"

    ''' <summary>
    ''' Starts connection mode. The clicked output is highlighted, its color is kept in tempColor
    ''' for the rubber-band line, and it stays ConnectingOutput until EscapeConnecting clears it.
    ''' </summary>
    Private Sub OutputPort_PortClick(ByVal sender As OutputPort)
        If MyBase.ReadOnly Then Exit Sub
        sender.PortColored = True
        tempColor = sender.PortColor
        ConnectingOutput = sender
        Connecting = True
    End Sub

    Private Sub InputPort_PortMouseEnter(ByVal sender As InputPort)
        If MyBase.ReadOnly Then Exit Sub
        If Connecting Then
            ' While connecting, the rubber band snaps to an input's link point only if the input
            ' is free (source "None") and its ConnectableInputs lists the dragged output's name.
            ' Outside connection mode, a connected input offers release instead.
            If sender.ConnectionFrom = "None" AndAlso sender.ConnectableInputs.Contains(ConnectingOutput.PortName) Then
                DrawReversibleLine(sender.LinkPoint)
                sender.ShowToolTip("Click to make connection.")
                sender.PortCursor = Cursors.Hand
            End If
        Else
            If sender.ConnectionFrom <> "None" Then
                sender.ShowToolTip("Click to release connection.")
                sender.PortCursor = Cursors.Hand
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the tip and cursor that entering may have set. In read-only mode it returns early,
    ''' because entering set nothing.
    ''' </summary>
    Private Sub InputPort_PortMouseLeave(ByVal sender As InputPort)
        If MyBase.ReadOnly Then Exit Sub
        sender.HideToolTip()
        sender.PortCursor = Cursors.Default
    End Sub

#End Region

#Region "Escape Connecting"

    ''' <summary>
    ''' DrawReversibleLine works in screen coordinates, so the mouse position inside trPanel is
    ''' converted first.
    ''' </summary>
    Private Sub trPanel_MouseMove(sender As Object, e As MouseEventArgs) Handles trPanel.MouseMove
        If Connecting Then DrawReversibleLine(Me.trPanel.PointToScreen(e.Location))
    End Sub

    ''' <summary>
    ''' A click on the empty router area cancels a pending connection.
    ''' </summary>
    Private Sub pnlRouter_MouseClick(sender As Object, e As MouseEventArgs) Handles pnlRouter.MouseClick
        If Connecting Then EscapeConnecting()
    End Sub

    Private Sub trPanel_MouseClick(sender As Object, e As MouseEventArgs) Handles trPanel.MouseClick
        If Connecting Then EscapeConnecting()
    End Sub

#End Region

#Region "Draw"

    ''' <summary>
    ''' Painting only starts the timer. The lines are drawn with CreateGraphics on its tick, after
    ''' the paint has finished, so they land over the finished background.
    ''' </summary>
    Private Sub trPanel_Paint(sender As Object, e As PaintEventArgs) Handles trPanel.Paint

        'DRAW ROUTER CONNECTIONS
        tmrPaintConnections.Start()

    End Sub

    ''' <summary>
    ''' The timer is stopped first so that each start yields a single drawing pass.
    ''' </summary>
    Private Sub tmrPaintConnections_Tick(sender As Object, e As EventArgs) Handles tmrPaintConnections.Tick
        tmrPaintConnections.Stop()
        If trPanel.IsDisposed Then Exit Sub ' the panel's own timers outlive it: nothing disposes them
        DrawRouterConnections()
    End Sub

#End Region

#Region "Clicks"

    Private Sub sbtMPA_Click(sender As Object, e As EventArgs) Handles sbtMPA.Click
        MyBase.ShowSetPanel("ASI Multiplexer", "MPA", Nothing)
    End Sub

    Private Sub sbtDma_Click(sender As Object, e As EventArgs) Handles sbtDma.Click
        MyBase.ShowSetPanel("ASI Demultiplexer", "DMA", Nothing)
    End Sub

    Private Sub sbtPCL_Click(sender As Object, e As EventArgs) Handles sbtPCL.Click
        MyBase.ShowSetPanel("PCL", "PCL", Nothing)
    End Sub

    Private Sub sbtAsiSwitch_Click(sender As Object, e As EventArgs) Handles sbtAsiSwitch.Click
        MyBase.ShowSetPanel("ASI Switch", "ASW", Nothing)
    End Sub

    Private Sub sbtGPS_Click(sender As Object, e As EventArgs) Handles sbtGPS.Click
        MyBase.ShowSetPanel("GPS", "GPS", Nothing)
    End Sub

    Private Sub sbtEth_Click(sender As Object, e As EventArgs) Handles sbtEth.Click
        ' From DSP revision 10.50 on, the statistics set panel is opened by name. Older boards get
        ' the overload that takes an array holding only the "Reset Stats" variable.
        If RevisionResolver.IsGreaterOrEqualThan(ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation).Variables("DSP").CurrentValue.Trim, "10.50") Then
            MyBase.ShowSetPanel("ETH Statistics", "ETH Statistics", Nothing)
        Else
            ShowSetPanel("ETH Statistics", New MyClasses.Mainframe.Board.MenuVariable() {ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation).Variables("Reset Stats")})
        End If
    End Sub

#End Region

#Region "Functions"

    ''' <summary>
    ''' Looks up this panel's instance field named "_" plus Name, ignoring case, so "pnlTxGbe1" and
    ''' "pnlTxGbE1" find the same field. It returns Nothing when no such field exists.
    ''' </summary>
    Private Function GetControlByName(Name As String) As Control
        Dim fieldInfo As System.Reflection.FieldInfo = [GetType]().GetField("_" & Name, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.IgnoreCase)
        If fieldInfo Is Nothing Then Return Nothing
        Return DirectCast(fieldInfo.GetValue(Me), Control)
    End Function

    ''' <summary>
    ''' Inputs with source "None" turn Transparent. For each other input, it finds the output of
    ''' that name and draws a 1 px line in the output's color, from 5 px right of the output's link
    ''' point to 5 px left of the input's, after converting both from screen to trPanel coordinates.
    ''' The color is then copied onto the input, and SetSystem's enabling code relies on these
    ''' colors.
    ''' </summary>
    Private Sub DrawRouterConnections()

        Dim currentBoard As MyClasses.Mainframe.Board = ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation)
        Dim g As Graphics = trPanel.CreateGraphics()
        g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality 'For smooth line rendering
        g.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBilinear

        Dim Connection As New Pen(Color.Black)
        Dim LinkingOutput As OutputPort = Nothing

        For i As Integer = 0 To InputPorts.Length - 1

            Dim input As InputPort = InputPorts(i)

            If input.ConnectionFrom = "None" Then
                input.PortColor = Color.Transparent
            Else
                LinkingOutput = Nothing
                For Each output As OutputPort In OutputPorts
                    ' Only the first matching output is used. An input whose source names no
                    ' output gets no line and keeps its previous color.
                    If output.PortName = input.ConnectionFrom Then LinkingOutput = output : Exit For
                Next
                If LinkingOutput IsNot Nothing Then
                    Connection.Color = LinkingOutput.PortColor
                    Connection.Width = 1
                    g.DrawLine(Connection, trPanel.PointToClient(LinkingOutput.LinkPoint) + New Size(New Point(5, 0)), trPanel.PointToClient(input.LinkPoint) - New Size(New Point(5, 0)))
                    input.PortColor = LinkingOutput.PortColor
                    LinkingOutput.PortColored = True
                    LinkingOutput.Connected = True

                End If
            End If

        Next

        g.Dispose()
        Connection.Dispose()

    End Sub

    ''' <summary>
    ''' ControlPaint.DrawReversibleLine inverts the screen pixels it covers, so drawing the same
    ''' line again erases it; the previous line is removed this way before the new one is drawn. An
    ''' oldEndPoint equal to Point.Empty means nothing is on screen, so a line ending exactly at
    ''' screen (0,0) is treated as absent.
    ''' </summary>
    Private Sub DrawReversibleLine(ByVal endPoint As Point)
        If Not oldEndPoint.IsEmpty Then
            Me.RemoveReversibleLine()
        End If

        ControlPaint.DrawReversibleLine(ConnectingOutput.LinkPoint, endPoint, tempColor)
        oldEndPoint = endPoint
    End Sub

    ''' <summary>
    ''' Redraws the last line with the same start, end and color to invert it back, then marks that
    ''' nothing is drawn. It reads ConnectingOutput, so it must run while that is still set.
    ''' </summary>
    Private Sub RemoveReversibleLine()
        ControlPaint.DrawReversibleLine(ConnectingOutput.LinkPoint, oldEndPoint, tempColor)
        oldEndPoint = Point.Empty

    End Sub

    ''' <summary>
    ''' Leaves connection mode. The rubber band is erased before ConnectingOutput is cleared,
    ''' because its link point is needed. The output's highlight is dropped unless the output is
    ''' connected.
    ''' </summary>
    Protected Overrides Sub EscapeConnecting()

        Connecting = False
        If Not oldEndPoint.IsEmpty Then Me.RemoveReversibleLine()

        If ConnectingOutput.Connected = False Then
            ConnectingOutput.PortColored = False
        End If

        ConnectingOutput = Nothing

    End Sub

    ''' <summary>
    ''' Updates each visible StateLabel from the board variable named by its VarName. Labels with no
    ''' matching variable keep their current state.
    ''' </summary>
    Private Sub SetStateLabels(currentBoard As MyClasses.Mainframe.Board)

        For Each lbl As StateLabel In GetStateLabels(Me)
            Dim variable As MyClasses.Mainframe.Board.MenuVariable = currentBoard.Variables(lbl.VarName)
            If variable Is Nothing Then Continue For
            lbl.SetState(variable)
        Next

    End Sub

    ''' <summary>
    ''' Walks the control tree recursively and keeps only labels whose Visible is True.
    ''' Control.Visible also reads False when any parent is hidden, so labels inside hidden
    ''' containers are skipped, though the walk still descends into them.
    ''' </summary>
    Private Function GetStateLabels(ByVal ContainerControl As Control) As StateLabel()
        Dim FoundStateLabels As New List(Of StateLabel)
        For Each ctrl As Control In ContainerControl.Controls
            If TypeOf ctrl Is StateLabel Then
                If ctrl.Visible Then FoundStateLabels.Add(DirectCast(ctrl, StateLabel))
            End If
            If ctrl.Controls.Count <> 0 Then FoundStateLabels.AddRange(GetStateLabels(ctrl))
        Next
        Return FoundStateLabels.ToArray
    End Function

#End Region

#Region "Font"

    ''' <summary>
    ''' Any font change reapplies the styles, passing this panel as both control arguments along
    ''' with its current font.
    ''' </summary>
    Private Sub SfpPanel_FontChanged(sender As Object, e As EventArgs) Handles Me.FontChanged
        SetFontStyles()
    End Sub

    Protected Sub SetFontStyles()
        SetFontStyles(Me, Me, Me.Font)
    End Sub

#End Region

End Class
