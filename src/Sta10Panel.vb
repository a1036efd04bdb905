' Mirrors one board's menu variables onto a slot panel and opens setting and statistics panels for
' its ports. SetSystem is the refresh path: it reads named variables from the board fetched in the
' constructor and drives labels, port enable flags and the STM-1 panel. The port buttons and
' statistics menu items all end in ShowSetPanel, with a title and either a short name or a list of
' variables. The IP switch button runs ReadXmlData, which pauses remote menu acquisition, has the
' board write its switch configuration to a temporary file, downloads and parses it, and restarts
' acquisition before returning or throwing. Child port controls are found by name through
' reflection in GetControlByName.
Imports MyClasses.Mainframe

Imports System.IO
Imports System.Xml
Imports System.Globalization

Public Class Sta10Panel

    ''' <summary>
    ''' Resolved once in the constructor from the slot's board location; every refresh and click
    ''' handler reads variables through this reference.
    ''' </summary>
    Dim board As Board

    ''' <summary>
    ''' Nested switch panel that stays hidden until sbtIpSwitch_Click has loaded a configuration
    ''' into it.
    ''' </summary>
    Private WithEvents EthSwitchPanel As Unm4IpSwitchPanel

    Public Sub New(ByVal parent As SlotPanel)
        MyBase.New(parent)
        ' Chiamata necessaria per Progettazione componenti.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        Me.ToolTip1.SetToolTip(Me.sbtIpStatistics, "Show IP Statistics")
        Me.ToolTip2.SetToolTip(Me.sbtSTM1Statistics, "Show STM-1 Statistics")

        ' Ports 6 to 9 are fetched by name, so the loop depends on controls named Unm4PanelPort6
        ' to Unm4PanelPort9 being present.
        For I As Integer = 6 To 9
            AddHandler DirectCast(Me.GetControlByName("Unm4PanelPort" & I), Unm4PanelIpPort).SetButtonClick, AddressOf Unm4PanelIpPort_SetButtonClick
        Next


        ' All twelve ASI port buttons share one handler, which tells receive from transmit by the
        ' sender's Direction.
        AddHandler AsiPort1Rx.SetButtonClick, AddressOf Unm4PanelAsiPort_SetButtonClick
        AddHandler AsiPort1Tx.SetButtonClick, AddressOf Unm4PanelAsiPort_SetButtonClick
        AddHandler AsiPort2Rx.SetButtonClick, AddressOf Unm4PanelAsiPort_SetButtonClick
        AddHandler AsiPort2Tx.SetButtonClick, AddressOf Unm4PanelAsiPort_SetButtonClick
        AddHandler AsiPort3Rx.SetButtonClick, AddressOf Unm4PanelAsiPort_SetButtonClick
        AddHandler AsiPort3Tx.SetButtonClick, AddressOf Unm4PanelAsiPort_SetButtonClick
        AddHandler AsiPort4Rx.SetButtonClick, AddressOf Unm4PanelAsiPort_SetButtonClick
        AddHandler AsiPort4Tx.SetButtonClick, AddressOf Unm4PanelAsiPort_SetButtonClick
        AddHandler AsiPort5Rx.SetButtonClick, AddressOf Unm4PanelAsiPort_SetButtonClick
        AddHandler AsiPort5Tx.SetButtonClick, AddressOf Unm4PanelAsiPort_SetButtonClick
        AddHandler AsiPort11Rx.SetButtonClick, AddressOf Unm4PanelAsiPort_SetButtonClick
        AddHandler AsiPort11Tx.SetButtonClick, AddressOf Unm4PanelAsiPort_SetButtonClick

        board = Me.ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(Me.ParentSlotPanel.BoardLocation)


        EthSwitchPanel = New Unm4IpSwitchPanel(Me)

        ' Its three ports are hidden, and the panel itself stays invisible until a configuration
        ' has been read.
        EthSwitchPanel.Unm4Port0.Visible = False
        EthSwitchPanel.Unm4Port1.Visible = False
        EthSwitchPanel.Unm4Port2.Visible = False
        EthSwitchPanel.Visible = False

        ' Added as a child of this panel so that sbtIpSwitch_Click can centre it over this panel's
        ' own size.
        Me.Controls.Add(EthSwitchPanel)

        ' The "SFP n" text is parsed by IpStatisticsItem_Click from character 4 onward, so "SFP 7"
        ' yields port index 7; changing the text format changes the variables it looks up.
        Me.cmsIpStatistics.Items.Add("SFP 6")
        Me.cmsIpStatistics.Items.Add("SFP 7")
        Me.cmsIpStatistics.Items.Add("SFP 8")
        Me.cmsIpStatistics.Items.Add("SFP 9")

        For Each ctl As ToolStripMenuItem In cmsIpStatistics.Items
            AddHandler ctl.Click, AddressOf IpStatisticsItem_Click
        Next

        ' Runs after every child, including EthSwitchPanel, has been added, so the whole control
        ' tree is covered.
        Me.DoubleBufferControls(Me)
    End Sub

    Public Overrides Sub SetSystem()
        MyBase.SetSystem()
        ' Nothing is refreshed once the parent manager is disposed.
        If Not Me.ParentSlotPanel.ParentManager.IsDisposed Then


            Dim state As Board.MenuVariable

            Dim temperature As String = board.Variables("Board Temp").CurrentValue.Trim
            ' A reading containing "--" is shown unchanged. Any other value is parsed with en-US
            ' rules so that "." is the decimal separator, and a failed parse leaves fValue at 0
            ' and shows "0.0 °C"; "38.46" is shown as "38.5 °C". Both cases are prefixed with five
            ' spaces.
            If temperature.Contains("--") Then
                Me.lblBoardTemp.Text = StrDup(5, " ") & temperature

            Else
                Dim fValue As Single
                Single.TryParse(temperature, NumberStyles.Float, New CultureInfo("En-US"), fValue)
                Me.lblBoardTemp.Text = StrDup(5, " ") & Format(fValue, "0.0") & " °C"
            End If


            Me.SetStateLabels(board)

            ' For ports 6 to 8, Enabled follows whether "Pn en" is exactly "yes"; for all four
            ' ports, OutputActive is true unless the value is "Disabled". Port 9's Enabled is
            ' never touched here, and a value of "no" disables port 7 while still leaving
            ' OutputActive true.
            For I As Integer = 6 To 9
                state = board.Variables("P" & I & " en")
                If I < 9 AndAlso state IsNot Nothing Then
                    Dim pnlPort As Unm4PanelIpPort = Me.GetControlByName("Unm4PanelPort" & I)
                    If pnlPort IsNot Nothing Then
                        pnlPort.Enabled = (state.CurrentValue.Trim = "yes")
                    End If
                End If


                If state IsNot Nothing Then
                    Dim pnlPort As Unm4PanelIpPort = Me.GetControlByName("Unm4PanelPort" & I)
                    If pnlPort IsNot Nothing Then
                        pnlPort.OutputActive = state.CurrentValue.Trim <> "Disabled"
                    End If


                End If
            Next

            ' ASI ports 1 to 5 and port 11 are enabled for any mode value other than "Disabled";
            ' ports whose variables are missing keep their current state.
            For I As Integer = 1 To 5
                state = board.Variables("R" & I & " mode")
                If state IsNot Nothing Then
                    Dim pnlPort As Unm4PanelAsiPort = Me.GetControlByName("AsiPort" & I & "Rx")
                    If Not pnlPort Is Nothing Then pnlPort.Enabled = state.CurrentValue.Trim <> "Disabled"
                End If

                state = board.Variables("T" & I & " mode")
                If state IsNot Nothing Then
                    Dim pnlPort As Unm4PanelAsiPort = Me.GetControlByName("AsiPort" & I & "Tx")
                    If Not pnlPort Is Nothing Then pnlPort.Enabled = state.CurrentValue.Trim <> "Disabled"
                End If
            Next

            state = board.Variables("R11 mode")
            If state IsNot Nothing Then
                AsiPort11Rx.Enabled = state.CurrentValue.Trim <> "Disabled"
            End If
            state = board.Variables("T11 mode")
            If state IsNot Nothing Then
                AsiPort11Tx.Enabled = state.CurrentValue.Trim <> "Disabled"

            End If

            ' The STM-1 panel is disabled only when "P10 en" reads "no".
            state = board.Variables("P10 en")
            If state IsNot Nothing Then
                Me.pnlSTM1.Enabled = state.CurrentValue.Trim <> "no"
            End If

            Dim st As String

            ' The three values are copied trimmed into their labels on each refresh.
            st = board.Variables("DSP").CurrentValue.Trim
            Me.lblDSP.Text = st

            st = board.Variables("FPGA").CurrentValue.Trim
            Me.lblFPGA.Text = st

            st = board.Variables("HW").CurrentValue.Trim
            Me.lblHW.Text = st

        End If
    End Sub

    Private Sub Unm4PanelIpPort_SetButtonClick(sender As Unm4PanelIpPort)
        ' For a port with SfpIndex 6, the title is "SFP 6" and the short name is "ETH 6".
        Me.ShowSetPanel("SFP " & sender.SfpIndex, "ETH " & sender.SfpIndex, Nothing)

    End Sub

    Private Sub Unm4PanelAsiPort_SetButtonClick(sender As Unm4PanelAsiPort)
        Dim title As String = "SFP " & sender.SfpIndex
        Dim [Short] As String
        ' A receive port with SfpIndex 3 gives the title "SFP 3 - Rx" and the short name "Rx3";
        ' any other direction is treated as transmit.
        If sender.Direction = Unm4PanelAsiPort.Unm4PanelAsiPortDirection.Rx Then
            title = title & " - Rx"
            [Short] = "Rx" & sender.SfpIndex
        Else
            title = title & " - Tx"
            [Short] = "Tx" & sender.SfpIndex
        End If

        Me.ShowSetPanel(title, [Short], Nothing)

    End Sub

    Private Sub sbtSTM1_Click(sender As Object, e As EventArgs) Handles sbtSTM1.Click

        ' Only the single "P10 en" variable is offered for editing, and no panel opens when the
        ' board lacks it.
        Dim state As Board.MenuVariable = board.Variables("P10 en")
        If state IsNot Nothing Then

            Me.ShowSetPanel("SFP 10", New Board.MenuVariable() {state})
        End If
    End Sub

    Private Sub sbtIpSwitch_Click(sender As Object, e As EventArgs) Handles sbtIpSwitch.Click
        ' Clicking while the panel is already visible does nothing. The button is disabled while
        ' ReadXmlData pumps messages with DoEvents, so a second click cannot start another read,
        ' and it is re-enabled on every way out.
        If Not EthSwitchPanel.Visible Then
            Me.sbtIpSwitch.Enabled = False
            Dim xDoc As XmlDocument
            Try
                xDoc = Me.ReadXmlData
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                Me.sbtIpSwitch.Enabled = True
                Exit Sub
            End Try
            ' xDoc is Nothing when the user declined the file-load option or that option ended
            ' without a re-read; in that case the panel stays hidden.
            If (Not xDoc Is Nothing) Then
                Try
                    EthSwitchPanel.SetGuiFromXmlData(xDoc)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                    Me.sbtIpSwitch.Enabled = True
                    Exit Sub
                End Try
                ' Centres the panel within this panel before showing it on top of the other
                ' controls.
                EthSwitchPanel.Left = (Me.Width - EthSwitchPanel.Width) / 2
                EthSwitchPanel.Top = (Me.Height - EthSwitchPanel.Height) / 2
                EthSwitchPanel.Visible = True
                EthSwitchPanel.BringToFront()
            End If
            Me.sbtIpSwitch.Enabled = True


        End If
    End Sub


    Private Sub sbtAsiIp_Click(sender As Object, e As EventArgs) Handles sbtAsiIp.Click
        Me.ShowSetPanel("", "ASI IP", Nothing)

    End Sub

    Private Sub sbtIpStatistics_Click(sender As Object, e As EventArgs) Handles sbtIpStatistics.Click
        ' The SFP menu opens at the top-right corner of pnlIpSwitch.
        Me.cmsIpStatistics.Show(Me.pnlIpSwitch, New Point(Me.pnlIpSwitch.Width, 0))
    End Sub

    Private Sub IpStatisticsItem_Click(sender As Object, e As EventArgs)
        ' Adds eight receive variables and seven transmit variables. The lists differ: receive has
        ' OLF and ULF, transmit has TDB. Lookup results are added exactly as returned.
        Dim states As New List(Of Board.MenuVariable)
        Dim index As Integer = CInt(sender.Text.substring(4))
        states.Add(board.Variables("R" & index & " DOF"))
        states.Add(board.Variables("R" & index & " UF"))
        states.Add(board.Variables("R" & index & " MF"))
        states.Add(board.Variables("R" & index & " BF"))
        states.Add(board.Variables("R" & index & " VTF"))
        states.Add(board.Variables("R" & index & " PTPF"))
        states.Add(board.Variables("R" & index & " OLF"))
        states.Add(board.Variables("R" & index & " ULF"))

        states.Add(board.Variables("T" & index & " DOF"))
        states.Add(board.Variables("T" & index & " UF"))
        states.Add(board.Variables("T" & index & " MF"))
        states.Add(board.Variables("T" & index & " BF"))
        states.Add(board.Variables("T" & index & " VTF"))
        states.Add(board.Variables("T" & index & " PTPF"))
        states.Add(board.Variables("T" & index & " TDB"))


        Me.ShowSetPanel(sender.Text & " Statistics", states.ToArray)
    End Sub

    Private Sub sbtSTM1Statistics_Click(sender As Object, e As EventArgs) Handles sbtSTM1Statistics.Click
        ' The fixed STM-1 port 10 gets four receive and four transmit variables, in the same order
        ' for each direction.
        Dim states As New List(Of Board.MenuVariable)
        states.Add(board.Variables("R10 B1P8"))
        states.Add(board.Variables("R10 LOF"))
        states.Add(board.Variables("R10 LOS"))
        states.Add(board.Variables("R10 SES"))
        states.Add(board.Variables("T10 B1P8"))
        states.Add(board.Variables("T10 LOF"))
        states.Add(board.Variables("T10 LOS"))
        states.Add(board.Variables("T10 SES"))


        Me.ShowSetPanel("STM-1 Statistics", states.ToArray)
    End Sub

    ' The board clears its counters when "Reset Stat" is set to Yes.
    Private Sub btnResetStatistics_Click(sender As Object, e As EventArgs) Handles btnResetStatistics.Click
        Try
            ' The second argument is passed as False, and any failure from Set is shown to the
            ' user instead of propagating.
            board.Variables("Reset Stat").Set("Yes", False)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

#Region "  IP Switch  "
    ''' <summary>
    ''' Returns the board's IP switch configuration as XML, or Nothing when the user declines
    ''' recovery or cancels it. Errors during the remote read are thrown after the status dialog is
    ''' closed and acquisition is restarted.
    ''' </summary>
    Private Function ReadXmlData() As XmlDocument
        Dim fd As MyClasses.Mainframe = Me.ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame
        Dim byFull() As Byte

        Dim xmlDoc As XmlDocument = Nothing
        Dim frmLoad As dlgStatus
        Dim configFile As String

        ' Normally runs once. The file-load path uses Continue Do to repeat the whole read after
        ' writing a local configuration to the board.
        Do
            frmLoad = New dlgStatus
            frmLoad.Left = Me.ParentForm.Left + (Me.ParentForm.Width - frmLoad.Width) / 2
            frmLoad.Top = Me.ParentForm.Top + (Me.ParentForm.Height - frmLoad.Height) / 2
            frmLoad.pct.Visible = True
            frmLoad.pBar.Visible = True
            frmLoad.pBar.Style = ProgressBarStyle.Marquee
            frmLoad.pBar.MarqueeAnimationSpeed = 10
            frmLoad.pct.Image = My.Resources.download
            frmLoad.lbl.Text = "Reading IP Switch configuration"
            frmLoad.Show(Me)
            ' Acquisition is stopped first, then DoEvents runs until any refresh already in
            ' progress finishes, so the remote command does not overlap menu polling.
            Me.ParentSlotPanel.ParentManager.StopRemoteMenuAcquisition()
            ' For slot 3, this gives "/tmp/MesConfig_slot3.xml".
            configFile = "/tmp/MesConfig_slot" & CInt(Me.ParentSlotPanel.BoardLocation) & ".xml"
            Do
                Application.DoEvents()

            Loop While Me.ParentSlotPanel.ParentManager.Refreshing


            ' An existing temporary file is taken to mean another client is reading, so the read
            ' is refused instead of reusing or overwriting that file.
            If fd.FileExists(configFile) Then
                frmLoad.Close()

                Me.ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
                Throw New Exception("Other user is reading configuration now." & vbCrLf & "Retry later.")

            End If


            If fd.UseEmp Then
                ' One retry is allowed: the first failure flips tries to False and loops, and the
                ' second deletes the temporary file, restarts acquisition and rethrows the
                ' original exception.
                Dim tries As Boolean = True
                While True
                    Try
                        fd.SendSystemCommand("spiflash -r " & configFile & " /dev/slot" & CInt(Me.ParentSlotPanel.BoardLocation) & "_7", 30000, Nothing)
                        Exit While
                    Catch ex As Exception
                        If tries Then
                            tries = False
                        Else
                            Unm4Panel.DeleteReadFile(fd, configFile)
                            frmLoad.Close()
                            Me.ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
                            Throw

                        End If
                    End Try

                End While


            Else


                Try
                    ' In the other mode, the same command goes through a session connected here,
                    ' and a connection failure is rethrown with an "Error opening session" prefix.
                    fd.Mfr2Compatibility.Telnet.PrimarySession.Connect(Common.SyremexUsername, Common.Mfr2SyremexPassword)

                Catch ex As Exception
                    frmLoad.Close()
                    Me.ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
                    Throw New Exception("Error opening session: " & ex.Message)
                End Try

                fd.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("spiflash -r " & configFile & " /dev/qspi_slot" & CInt(Me.ParentSlotPanel.BoardLocation) & "_7", 30000)
                ' Pumps messages until the asynchronous write completes or reports an error,
                ' whichever comes first.
                Do
                    Application.DoEvents()
                Loop While Not fd.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete AndAlso fd.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length <= 0

                If fd.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                    Unm4Panel.DeleteReadFile(fd, configFile)
                    frmLoad.Close()
                    Me.ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
                    fd.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                    Throw New Exception("Error reading configuration: " & fd.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage)

                End If

                ' Success requires the response to contain "Done!"; anything else is treated as a
                ' failed read, and the temporary file is removed.
                If Not fd.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Contains("Done!") Then
                    Unm4Panel.DeleteReadFile(fd, configFile)
                    frmLoad.Close()
                    Me.ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
                    fd.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                    Throw New Exception("Error in response: " & fd.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse)


                End If

            End If

            Try
                ' A failed download cleans up in the same order as the command failures, and also
                ' disconnects the session in the non-UseEmp mode.
                byFull = fd.DownloadFile(configFile)
            Catch ex As Exception
                Unm4Panel.DeleteReadFile(fd, configFile)
                frmLoad.Close()
                Me.ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
                If Not fd.UseEmp Then fd.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                Throw
            End Try

            ' The buffer is set to 8192 bytes, which cuts longer downloads and zero-pads shorter
            ' ones. Trailing bytes equal to 255 are then dropped, scanning from the end to the
            ' first other byte; 100 content bytes followed by 8092 bytes of 255 become a 100-byte
            ' buffer.
            Array.Resize(byFull, 8192)
            For I As Integer = byFull.Length - 1 To 0 Step -1
                If byFull(I) <> 255 Then
                    Array.Resize(byFull, I + 1)
                    Exit For
                End If
            Next

            Try
                xmlDoc = New XmlDocument
                ' With no resolver, external references in the document are not fetched during
                ' Load.
                xmlDoc.XmlResolver = Nothing

                Using ms As New MemoryStream(byFull)
                    xmlDoc.Load(ms)
                End Using
            Catch ex As Exception
                frmLoad.Close()
                xmlDoc = Nothing


                ' A parse failure offers loading a local .isc file; answering No leaves xmlDoc as
                ' Nothing and falls through to the cleanup.
                If MsgBox("Configuration file corrupted." & vbCrLf & "Do you want to load configuration from file?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    GoTo LoadFromFile

                End If

            End Try

            Exit Do


' Reached only through the GoTo from the parse failure.
LoadFromFile:

            Using ofd As New OpenFileDialog
                ofd.Filter = "IP Switch Configuration files|*.isc"
                If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then

                    Try
                        Dim byCfg() As Byte = File.ReadAllBytes(ofd.FileName)

                        ' The file's bytes are written through the switch panel, and then the loop
                        ' repeats so the board's new configuration is read back. A read or write
                        ' error is shown, and the method returns Nothing.
                        EthSwitchPanel.WriteXml(byCfg)
                        Continue Do

                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                        Exit Do
                    End Try


                End If

            End Using

            ' Reached when the file dialog is cancelled, so the method returns Nothing.
            Exit Do
        Loop

        ' Cleanup deletes the temporary file and, in the non-UseEmp mode, closes the session.
        ' Errors here are swallowed so that acquisition still restarts and the dialog still
        ' closes.
        Try
            fd.DeleteFile(configFile, True)
            If fd.UseEmp Then


            Else
                fd.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()

            End If


        Catch ex As Exception

        End Try

        Me.ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
        frmLoad.Close()
        Return xmlDoc


    End Function

    Private Sub SetStateLabels(board As Board)

        ' Each StateLabel anywhere under this panel is updated from the variable named by its
        ' VarName; labels whose variable is missing keep their last state.
        Dim states() As StateLabel = Me.GetStateLabels(Me)
        For Each ctl As StateLabel In states
            Dim state As MyClasses.Mainframe.Board.MenuVariable = board.Variables(ctl.VarName)
            If state IsNot Nothing Then
                ctl.SetState(state)

            End If

        Next


    End Sub

    Private Function GetStateLabels(ByVal ContainerControl As Control) As StateLabel()
        Dim ctlList As New List(Of StateLabel)
        ' Depth-first recursion, so labels inside nested containers are included. A non-zero
        ' Controls.Count is treated as True.
        For Each ctl As Control In ContainerControl.Controls
            If TypeOf ctl Is StateLabel Then
                Dim lbl As StateLabel = DirectCast(ctl, StateLabel)
                ctlList.Add(lbl)
            End If
            If ctl.Controls.Count Then
                ctlList.AddRange(Me.GetStateLabels(ctl))
            End If
        Next
        Return ctlList.ToArray
    End Function

    Private Function GetControlByName(ByVal Name As String) As Control
        Dim ctl As Control
        ' Looks up an instance field named "_" plus Name, ignoring case, and returns its value;
        ' "AsiPort3Rx" reads the field "_AsiPort3Rx". Returns Nothing when no such field exists.
        Dim fi As System.Reflection.FieldInfo = Me.GetType.GetField("_" & Name, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Public)
        If fi Is Nothing Then
            Return Nothing
        End If
        ctl = fi.GetValue(Me)
        Return ctl
    End Function
#End Region

End Class
