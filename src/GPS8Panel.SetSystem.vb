' Refreshes a GPS board's control panel from the board's named variables and lets the user change
' its reference routing and settings. SetSystem reads each variable's current value and updates
' the labels, the indicator pictures, the VCXO gauge and the satellite sky plot. It also decides
' which output port, GPS or Ext, feeds the reference input. InitializePanel fills OutputPortNames
' and wires the port events; until it runs, the routing loops in SetSystem and
' DrawRouterConnections find no ports. Connection lines are drawn outside the normal paint: a
' paint of trPanel starts tmrPaintConnections, and its tick draws the line once painting is done.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Drawing2D

Partial Public Class GPS8Panel
    Inherits GraphicPanel

    ' ==========================================================================================
    ' VARIABLES DECLARATIONS
    ' ------------------------------------------------------------------------------------------

    Public Overrides Sub SetSystem()
        ' Runs the base refresh first, then re-fetches the board on every call so the values below
        ' come from the board at this slot location.
        MyBase.SetSystem()

        Dim TempStr As String
        Dim str As String
        Dim temp As Single
        Dim RouterStateModified As Boolean

        ' Returns before touching the board once the owning manager has been disposed.
        If ParentSlotPanel.ParentManager.IsDisposed Then Exit Sub
        board = ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation)

        '---------------------------------------------------------------
        ' Various status labels
        '---------------------------------------------------------------
        TempStr = board.Variables("Board Temp").CurrentValue.Trim
        ' A value containing "--" is shown verbatim. Otherwise it is parsed with en-US rules, so a
        ' dot is the decimal separator whatever the UI culture; for example, "41.27" shows as
        ' "41.3 °C". If TryParse fails, temp is set to 0 and "0.0 °C" is shown.
        If TempStr.Contains("--") Then
            lblBoardTemp.Text = StrDup(5, " ") & TempStr
        Else
            Single.TryParse(TempStr, Globalization.NumberStyles.Float, New Globalization.CultureInfo("En-US"), temp)
            lblBoardTemp.Text = StrDup(5, " ") & Format(temp, "0.0") & " °C"
        End If

        str = board.Variables("DSP").CurrentValue.Trim
        lblDSP.Text = str

        str = board.Variables("FPGA").CurrentValue.Trim
        lblFPGA.Text = str

        str = board.Variables("CPLD").CurrentValue.Trim
        lblCPLD.Text = str

        str = board.Variables("RamDisk").CurrentValue.Trim
        lblRamDisk.Text = str

        str = board.Variables("HW").CurrentValue.Trim
        lblHW.Text = str

        '---------------------------------------------------------------
        ' Display router connections and indicators
        '---------------------------------------------------------------
        RouterStateModified = False
        Dim OutputConnections As New List(Of String)

        ' In Auto mode the board picks the source itself, so the panel infers it from the two
        ' state variables and prefers GPS. A trailing "!" counts as a failed source here, the same
        ' rule that shows a red light below. Only the GPS and Ext output ports are touched in this
        ' branch.
        If board.Variables(RefInputPort.PortName).CurrentValue.Trim = "Auto" Then

            ' Determine which input port the board is reflecting
            ' -----------------------------------------------------------
            If Not board.Variables("GPS State").CurrentValue.Trim.EndsWith("!") Then
                GpsOutputPort.PortColored = True
                GpsOutputPort.Connected = True
                ExtOutputPort.PortColored = False
                ExtOutputPort.Connected = False

                ' RouterStateModified records whether the displayed source changed, so the
                ' connection line is redrawn only when needed (see the end of this method).
                If RefInputPort.ConnectionFrom <> "GPS" Then
                    RouterStateModified = True
                End If
                RefInputPort.ConnectionFrom = "GPS"
            ElseIf Not board.Variables("Ext State").CurrentValue.Trim.EndsWith("!") Then
                GpsOutputPort.PortColored = False
                GpsOutputPort.Connected = False
                ExtOutputPort.PortColored = True
                ExtOutputPort.Connected = True

                If RefInputPort.ConnectionFrom <> "Ext" Then
                    RouterStateModified = True
                End If
                RefInputPort.ConnectionFrom = "Ext"
            Else
                GpsOutputPort.PortColored = False
                GpsOutputPort.Connected = False
                ExtOutputPort.PortColored = False
                ExtOutputPort.Connected = False

                If RefInputPort.ConnectionFrom <> "None" Then
                    RouterStateModified = True
                End If
                RefInputPort.ConnectionFrom = "None"
            End If

            ' Blue marks automatic selection; the fixed-source branch below shows black instead.
            pctAutoIndicator.Image = My.Resources.blue11
        Else
            ' In fixed mode the variable holds the name of the selected output port, e.g. "GPS".
            ' It is copied into ConnectionFrom and only the output port whose name matches is lit.
            ' A value matching no port, such as "None" or "Dis", leaves every port unlit.
            If RefInputPort.ConnectionFrom <> board.Variables(RefInputPort.PortName).CurrentValue.Trim Then
                RouterStateModified = True
            End If
            RefInputPort.ConnectionFrom = board.Variables(RefInputPort.PortName).CurrentValue.Trim

            Dim OutputPort As OutputPort
            For Each PortName As String In OutputPortNames
                OutputPort = GetOutputPortByPortName(PortName)
                If PortName = RefInputPort.ConnectionFrom Then
                    OutputPort.PortColored = True
                    OutputPort.Connected = True
                    OutputConnections.Add(OutputPort.PortName)
                Else
                    OutputPort.PortColored = False
                    OutputPort.Connected = False
                End If
            Next

            pctAutoIndicator.Image = My.Resources.black11
        End If

        '---------------------------------------------------------------
        ' Various status labels
        '---------------------------------------------------------------
        LinearGaugeControl1.Value = Double.Parse(board.Variables("VCXO").CurrentValue.Trim, New Globalization.CultureInfo("En-US"))

        ' Each of the eight 10 MHz lights follows "State 1" to "State 8": a trailing "!" shows
        ' red, exactly "Ok" shows green and anything else shows black. The PictureBox is found by
        ' name through GetControlByName, so pct10MHz1 to pct10MHz8 must exist.
        For i As Integer = 1 To 8
            str = board.Variables("State " & i).CurrentValue.Trim
            With DirectCast(GetControlByName("pct10MHz" & i), PictureBox)
                If str.EndsWith("!") Then
                    .Image = My.Resources.red11
                ElseIf str = "Ok" Then
                    .Image = My.Resources.green11
                Else
                    .Image = My.Resources.black11
                End If
            End With
        Next

        ' SatIndex advances once per letter, so letters A to O map to PolarChart1.Sat(0) to
        ' Sat(14), the chart's 15 slots.
        Dim SatIndex As Integer = 0
        Dim vsl As ValueStateLabel
        Dim InfoSplit() As String
        Dim SatId As Integer
        Dim Elevation, Azimuth, Power As Integer
        For Each c As Char In "ABCDEFGHIJKLMNO".ToCharArray
            vsl = DirectCast(GetControlByName("vslSat" & c), ValueStateLabel)
            str = board.Variables("Info Sat " & c).CurrentValue.Trim
            ' Each "Info Sat" value is read as "id,elevation,azimuth,power".
            InfoSplit = str.Split(","c)
            ' An empty slot hides the satellite and blanks its labels: a "---" marker, an empty
            ' first field or a string without commas. Only a string with exactly four fields is
            ' drawn. Any other field count leaves the label, value label and chart item as the
            ' previous refresh left them.
            If str.Contains("---") OrElse (InfoSplit.Length > 0 AndAlso InfoSplit(0).Length = 0) OrElse (InfoSplit.Length = 1) Then
                GetControlByName("lblSat" & c).Text = "-"
                vsl.SetState("", 50)
                PolarChart1.Sat(SatIndex).Visible = False
            ElseIf InfoSplit.Length = 4 Then
                ' CInt throws on a non-numeric id, while TryParse sets a bad elevation or azimuth
                ' to 0 rather than keeping the previous satellite's value.
                SatId = CInt(InfoSplit(0))
                Integer.TryParse(InfoSplit(1), Elevation)
                Integer.TryParse(InfoSplit(2), Azimuth)
                ' The power field's length is used as a Boolean. A non-empty field means tracked;
                ' an empty one gives Power = -1, shown as "Not Tracking" in the not-tracking
                ' colour.
                If InfoSplit(3).Length Then
                    Power = CInt(InfoSplit(3))
                Else
                    Power = -1
                End If

                GetControlByName("lblSat" & c).Text = "Sat " & SatId
                vsl.SetState(IIf(Power > -1, Power & " dBHz", "Not Tracking"), 50)

                PolarChart1.Sat(SatIndex).SatId = SatId
                ' Elevation becomes a radial fraction: 90° lands at the centre and 0° at
                ' ExternalRadius. With ExternalRadius 0.88, "12,45,180,38" gives Position
                ' (90-45)*(0.88/90) = 0.44, Angle 180, the label "Sat 12" and "38 dBHz".
                PolarChart1.Sat(SatIndex).Position = (90 - Elevation) * (PolarChart1.ExternalRadius / 90)
                PolarChart1.Sat(SatIndex).Angle = Azimuth
                If Power <> -1 Then PolarChart1.Sat(SatIndex).BackColor = pnlTrackingSat.BackColor Else PolarChart1.Sat(SatIndex).BackColor = pnlNotTrackingSat.BackColor
                PolarChart1.Sat(SatIndex).Visible = True
            End If
            SatIndex += 1
        Next
        ' Satellite items are plain data, so the chart must be invalidated to show their new
        ' values.
        PolarChart1.Invalidate()

        ' Hiding and reshowing trPanel forces it to repaint. That raises trPanel_Paint and,
        ' through the timer, redraws the connection line for the new source.
        If RouterStateModified Then
            trPanel.Visible = False
            trPanel.Visible = True
        End If

        SetStateLabels(board)

        Dim mv As MyClasses.Mainframe.Board.MenuVariable
        ' ATD boards get the hemisphere letters appended to StateLabel1 and StateLabel2. This runs
        ' after SetStateLabels so the suffix is added to the text that call leaves. A lookup
        ' giving Nothing is skipped.
        If board.BoardName.Contains("ATD") Then
            mv = board.Variables("Local Lat NS")
            If mv IsNot Nothing Then
                StateLabel1.Text &= " " & mv.CurrentValue.Trim
            End If
            mv = board.Variables("Local Long WE")
            If mv IsNot Nothing Then
                StateLabel2.Text &= " " & mv.CurrentValue.Trim
            End If
        End If

        Dim GpsIndicator As Image
        ' All eight 1PPS lights share one image. It is black when the output is "High Z";
        ' otherwise it is red or green depending on slblRefState's current back colour, read after
        ' SetStateLabels has run.
        If board.Variables("Out Impedance").CurrentValue.Trim = "High Z" Then
            GpsIndicator = My.Resources.black11
        Else

            If slblRefState.BackColor = Color.Red Then
                GpsIndicator = My.Resources.red11
            Else
                GpsIndicator = My.Resources.green11
            End If

        End If

        For i As Integer = 1 To 8
            DirectCast(GetControlByName("pct1PPS" & i), PictureBox).Image = GpsIndicator
        Next

    End Sub

    ' ==========================================================================================
    ' SETTINGS
    ' ------------------------------------------------------------------------------------------
    Private Sub sbtGeneralSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtGeneralSettings.Click, slblOutMode.Click, slblSelMode.Click, slblTimeout.Click
        ' The button and the three mode labels share this handler, and each opens the same set
        ' panel for these three variables.
        ShowSetPanel("General Settings", {board.Variables("Out Mode"), board.Variables("Sel Mode"), board.Variables("Timeout")})
    End Sub

    Private Sub sbtGpsReceiver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtGpsReceiver.Click
        ShowSetPanel("GPS Receiver", {board.Variables("Antenna Alarm")})
    End Sub

    Private Sub sbtATD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtATD.Click
        ShowSetPanel("ATD", {board.Variables("ATD Mode"), board.Variables("ATD TS Rate"), board.Variables("ATD TS Pid"), board.Variables("ATD Repetition"), board.Variables("Sat Corr En")})
    End Sub

    Private Sub sbt10MHz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Calls the base class's three-argument ShowSetPanel overload rather than the
        ' variable-array form the other handlers use.
        MyBase.ShowSetPanel("10 MHz Enable", "10 MHz Enable", Nothing)
    End Sub

    Private Sub sbt1PPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbt1PPS.Click
        ShowSetPanel("1PPS", {board.Variables("PPS Width"), board.Variables("PPS Edge")})
    End Sub

    Private Sub sbtAuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtAuto.Click
        ' Toggles the selection mode. From any fixed source it switches "Ref" to "Auto". When
        ' already Auto it pins the source currently reflected: GPS if RefInputPort shows GPS,
        ' otherwise Ext, also when no source is reflected. The panel shows the change on the next
        ' SetSystem.
        If (board.Variables("Ref").CurrentValue.Trim <> "Auto") Then
            Me.Cursor = Cursors.WaitCursor
            ' Failures are only reported in a message box; Finally restores the cursor either way.
            Try
                board.Variables("Ref").Set("Auto", False)
            Catch ex As Exception
                MyControls.CMessageBox.Show(ex.Message, "")
            Finally
                Me.Cursor = Cursors.Default
            End Try
        Else
            If RefInputPort.ConnectionFrom = "GPS" Then
                Me.Cursor = Cursors.WaitCursor
                Try
                    board.Variables("Ref").Set("GPS", False)
                Catch ex As Exception
                    MyControls.CMessageBox.Show(ex.Message, "")
                Finally
                    Me.Cursor = Cursors.Default
                End Try
            Else
                Me.Cursor = Cursors.WaitCursor
                Try
                    board.Variables("Ref").Set("Ext", False)
                Catch ex As Exception
                    MyControls.CMessageBox.Show(ex.Message, "")
                Finally
                    Me.Cursor = Cursors.Default
                End Try
            End If
        End If
    End Sub

    ' ==========================================================================================
    ' ROUTER ANIMATION
    ' ------------------------------------------------------------------------------------------
    Private Sub InputPort_PortMouseLeave(ByVal sender As InputPort)
        ' Read-only panels leave the tooltip and cursor alone.
        If Not MyBase.ReadOnly Then
            sender.HideToolTip()
            sender.PortCursor = Cursors.Default
        End If
    End Sub

    Private Sub trPanel_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles trPanel.Paint
        ' Lines drawn with CreateGraphics are not kept by the control and vanish on the next
        ' repaint. Each paint therefore restarts the timer, whose tick draws them again once
        ' painting is done.
        tmrPaintConnections.Start()
    End Sub

    Private Sub tmrPaintConnections_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrPaintConnections.Tick
        ' Stopping first makes the timer fire once per paint.
        tmrPaintConnections.Stop()
        If IsDisposed Then Exit Sub ' the panel's own timers outlive it: nothing disposes them
        DrawRouterConnections()
    End Sub

    Private Sub GPS8Panel_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        If Me.Width > Panel1.Width Then
            ' Centres Panel1 when the panel is wider; width 800 with Panel1 at 600 gives Left 100.
            ' The Double from "/" is rounded to Integer, so width 801 gives 100.5, which rounds to
            ' even, 100.
            Panel1.Left = (Me.Width - Panel1.Width) / 2
        Else
            Panel1.Left = 0
        End If
    End Sub

    Private Sub InitializePanel()

        ' Collects port names only from the direct children of pnlRouter, so ports nested deeper
        ' are not found. Each call appends the names and adds the handlers again, so a second call
        ' would duplicate both.
        For Each c As Control In pnlRouter.Controls
            If TypeOf c Is OutputPort Then
                Dim Port As OutputPort = c
                OutputPortNames.Add(Port.PortName)
                AddHandler Port.PortClick, AddressOf OutputPort_PortClick
            End If
        Next

        For Each c As Control In pnlRouter.Controls
            If TypeOf c Is InputPort Then
                Dim Port As InputPort = c
                InputPortNames.Add(Port.PortName)
                AddHandler Port.PortMouseLeave, AddressOf InputPort_PortMouseLeave
            End If
        Next

        board = ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation)

        ' Non-ATD boards rebind four state labels to the plain position variables; ATD boards keep
        ' their designer bindings.
        If Not board.BoardName.Contains("ATD") Then
            StateLabel24.VarName = "Sat"
            StateLabel1.VarName = "Latitude"
            StateLabel2.VarName = "Longitude"
            StateLabel3.VarName = "Altitude"
        End If
    End Sub

    Private Sub DrawRouterConnections()
        ' Returns without drawing when no parent slot panel is set.
        If ParentSlotPanel Is Nothing Then Exit Sub

        ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation)

        Dim g As Graphics = trPanel.CreateGraphics
        g.SmoothingMode = SmoothingMode.HighQuality
        g.InterpolationMode = InterpolationMode.HighQualityBilinear

        Dim p As New Pen(Color.Black)
        Dim OutputPort As OutputPort

        ' "None" and "Dis" mean no source, so the input port is shown transparent and no line is
        ' drawn.
        If RefInputPort.ConnectionFrom = "None" OrElse RefInputPort.ConnectionFrom = "Dis" Then
            RefInputPort.PortColor = Color.Transparent
        Else
            For Each PortName As String In OutputPortNames
                If PortName = RefInputPort.ConnectionFrom Then
                    OutputPort = GetOutputPortByPortName(PortName)
                    Exit For
                End If
            Next
            If OutputPort IsNot Nothing Then
                p.Color = OutputPort.PortColor
                p.Width = 1
                ' LinkPoint is in screen coordinates and is converted to trPanel's client space.
                ' The start is shifted 5 pixels right and the end 5 pixels left, and the input
                ' port takes the output port's colour.
                g.DrawLine(p, trPanel.PointToClient(OutputPort.LinkPoint) + New Size(5, 0), trPanel.PointToClient(RefInputPort.LinkPoint) - New Size(5, 0))
                RefInputPort.PortColor = OutputPort.PortColor

                OutputPort.PortColored = True
                OutputPort.Connected = True
            End If
        End If

        ' Both the Graphics from CreateGraphics and the Pen are disposed here, since no control
        ' owns them.
        g.Dispose()
        p.Dispose()
    End Sub

    Private Function GetOutputPortByPortName(ByVal PortName As String) As OutputPort
        For Each c As Control In pnlRouter.Controls
            ' Returns the first direct child of pnlRouter with that port name, or Nothing when
            ' none matches.
            If TypeOf c Is OutputPort AndAlso DirectCast(c, OutputPort).PortName = PortName Then
                Return c
            End If
        Next
        Return Nothing
    End Function

    Private Sub SetStateLabels(ByVal TargetBoard As MyClasses.Mainframe.Board)
        For Each sl As StateLabel In GetStateLabels(Me)
            ' Hidden labels are skipped, and a label whose variable lookup gives Nothing keeps its
            ' current state.
            If sl.Visible Then
                Dim mv As MyClasses.Mainframe.Board.MenuVariable = TargetBoard.Variables(sl.VarName)
                If mv IsNot Nothing Then
                    sl.SetState(mv)
                End If
            End If
        Next
    End Sub

    Private Function GetStateLabels(ByVal ContainerControl As Control) As StateLabel()
        Dim Labels As New List(Of StateLabel)
        ' The walk is depth-first: a control is added before the labels inside it, and labels in
        ' containers at any depth are found.
        For Each c As Control In ContainerControl.Controls
            If TypeOf c Is StateLabel Then
                Labels.Add(DirectCast(c, StateLabel))
            End If
            If c.Controls.Count <> 0 Then
                Labels.AddRange(GetStateLabels(c))
            End If
        Next
        Return Labels.ToArray
    End Function

    Private Function GetValueStateLabels(ByVal ContainerControl As Control) As ValueStateLabel()
        Dim Labels As New List(Of ValueStateLabel)
        ' Uses the same recursive walk as GetStateLabels, collecting ValueStateLabel controls
        ' instead.
        For Each c As Control In ContainerControl.Controls
            If TypeOf c Is ValueStateLabel Then
                Labels.Add(DirectCast(c, ValueStateLabel))
            End If
            If c.Controls.Count <> 0 Then
                Labels.AddRange(GetValueStateLabels(c))
            End If
        Next
        Return Labels.ToArray
    End Function

    Private Function GetControlByName(ByVal Name As String) As Control
        ' Looks up the field behind a designer control, since Visual Basic stores a WithEvents
        ' member X in a field named _X. The match ignores case. Callers cast the result directly,
        ' so every name they build, such as "vslSat" & c, must match an existing field.
        Dim Field As System.Reflection.FieldInfo = Me.GetType.GetField("_" & Name, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.NonPublic)
        If Field Is Nothing Then
            Return Nothing
        Else
            Return DirectCast(Field.GetValue(Me), Control)
        End If
    End Function

    ''' <summary>
    ''' A click on the GPS or Ext output makes it the fixed reference source ("Ref").
    ''' </summary>
    Private Sub OutputPort_PortClick(ByVal sender As OutputPort)
        ' Read-only panels ignore clicks. The variable is set to the clicked port's name, and
        ' SetSystem runs even after a failure so the display returns to what the board reports.
        If MyBase.ReadOnly Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Try
            board.Variables(RefInputPort.PortName).Set(sender.PortName, True)
        Catch ex As Exception
            MyControls.CMessageBox.Show(ex.Message, "")
        Finally
            Me.Cursor = Cursors.Default
        End Try
        SetSystem()
    End Sub

End Class
