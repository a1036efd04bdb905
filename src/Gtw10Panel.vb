' Shows the front panel of the board in one mainframe slot. It copies the board's menu variables
' onto port controls, state labels and version labels, and opens settings or statistics views when
' buttons or menu items are clicked. The constructor finds the slot's board once and wires each
' port Set button and statistics menu item to a shared handler. Each handler builds a title, a
' variable-name prefix or a variable list from the clicked port's index. SetSystem refreshes the
' display from current values. The IP switch view is filled from an XML configuration that
' ReadXmlData reads off the board while the manager's remote menu polling is paused.
Imports System.Globalization
Imports MyClasses
Imports System.Xml


Public Class Gtw10Panel

    Inherits GraphicPanel


    ''' <summary>
    ''' Found once in the constructor from the slot's location; SetSystem and every click handler
    ''' read variables from this same board object.
    ''' </summary>
    Private board As Mainframe.Board
    ''' <summary>
    ''' Created once in the constructor and kept hidden; sbtIpSwitch_Click fills it from the board's
    ''' XML and only then centres and shows it.
    ''' </summary>
    Private WithEvents EthSwitchPanel As Unm4IpSwitchPanel

    Public Sub New(ByVal parent As SlotPanel)

        MyBase.New(parent)

        'This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

        Me.ToolTip1.SetToolTip(Me.sbtIpStatistics, "Show IP Statistics")
        Me.ToolTip2.SetToolTip(Me.sbtSTM1Statistics, "Show STM-1 Statistics")

        For i As Integer = 1 To 2
            ' IP ports 1 and 2 and ports 6 to 9 share one handler, which tells them apart by
            ' SfpIndex. The controls are looked up by name, so a renamed designer control breaks
            ' this wiring.
            AddHandler DirectCast(GetControlByName("Unm4PanelPort" & i), Unm4PanelIpPort).SetButtonClick, AddressOf Unm4PanelIpPort_SetButtonClick
        Next

        For i As Integer = 6 To 9
            AddHandler DirectCast(GetControlByName("Unm4PanelPort" & i), Unm4PanelIpPort).SetButtonClick, AddressOf Unm4PanelIpPort_SetButtonClick
        Next

        ' Each ASI port has separate Rx and Tx controls, and all of them share one handler that
        ' reads Direction to choose the title suffix and prefix.
        AddHandler Me.AsiPort3Rx.SetButtonClick, AddressOf Unm4PanelAsiPort_SetButtonClick
        AddHandler Me.AsiPort3Tx.SetButtonClick, AddressOf Unm4PanelAsiPort_SetButtonClick

        AddHandler Me.AsiPort4Rx.SetButtonClick, AddressOf Unm4PanelAsiPort_SetButtonClick
        AddHandler Me.AsiPort4Tx.SetButtonClick, AddressOf Unm4PanelAsiPort_SetButtonClick

        AddHandler Me.AsiPort5Rx.SetButtonClick, AddressOf Unm4PanelAsiPort_SetButtonClick
        AddHandler Me.AsiPort5Tx.SetButtonClick, AddressOf Unm4PanelAsiPort_SetButtonClick

        AddHandler Me.AsiPort11Rx.SetButtonClick, AddressOf Unm4PanelAsiPort_SetButtonClick
        AddHandler Me.AsiPort11Tx.SetButtonClick, AddressOf Unm4PanelAsiPort_SetButtonClick

        ' The board lookup must come before anything that reads Me.board, because SetSystem and
        ' all the click handlers use this field.
        Me.board = Me.ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(Me.ParentSlotPanel.BoardLocation)


        Me.EthSwitchPanel = New Unm4IpSwitchPanel(Me)
        ' The switch panel's first port is relabelled "STM-1" because on this board it stands for
        ' the STM-1 link rather than an Ethernet SFP.
        Me.EthSwitchPanel.Unm4Port0.PortName = "STM-1"
        Me.EthSwitchPanel.Visible = False
        Me.Controls.Add(Me.EthSwitchPanel)


        ' SFP 3 and SFP 4 appear in the statistics menu only when port 1's control is visible;
        ' otherwise the menu skips from SFP 2 to SFP 6.
        If Me.Unm4PanelPort1.Visible Then

            Me.cmsIpStatistics.Items.Add("SFP 1")
            Me.cmsIpStatistics.Items.Add("SFP 2")
            Me.cmsIpStatistics.Items.Add("SFP 3")
            Me.cmsIpStatistics.Items.Add("SFP 4")
            Me.cmsIpStatistics.Items.Add("SFP 6")
            Me.cmsIpStatistics.Items.Add("SFP 7")
            Me.cmsIpStatistics.Items.Add("SFP 8")
            Me.cmsIpStatistics.Items.Add("SFP 9")

        Else

            Me.cmsIpStatistics.Items.Add("SFP 1")
            Me.cmsIpStatistics.Items.Add("SFP 2")
            Me.cmsIpStatistics.Items.Add("SFP 6")
            Me.cmsIpStatistics.Items.Add("SFP 7")
            Me.cmsIpStatistics.Items.Add("SFP 8")
            Me.cmsIpStatistics.Items.Add("SFP 9")

        End If

        ' SFP 10 is always added last. The item text must keep the form "SFP n", because
        ' IpStatisticsItem_Click takes the port number from the fifth character onward.
        Me.cmsIpStatistics.Items.Add("SFP 10")

        ' The handlers are attached after all items are added, so every item added above,
        ' including SFP 10, gets the click handler.
        For Each item As ToolStripMenuItem In Me.cmsIpStatistics.Items
            AddHandler item.Click, AddressOf IpStatisticsItem_Click
        Next

        DoubleBufferControls(Me)

    End Sub

    Public Overrides Sub SetSystem()

        MyBase.SetSystem()

        ' Skips the whole refresh once the manager is disposed, so no board variables are read for
        ' a panel that is being torn down.
        If Not ParentSlotPanel.ParentManager.IsDisposed Then

            Dim variable As Mainframe.Board.MenuVariable
            Dim temp As String
            Dim dbl As Single

            'Board temp
            temp = board.Variables("Board Temp").CurrentValue.Trim
            ' A value containing "--" is shown as it is, with no unit. Otherwise the text is
            ' parsed with en-US rules so that "." is always the decimal separator. For example,
            ' "41.87" becomes "     41.9 °C". If parsing fails, TryParse leaves dbl at 0 and the
            ' label reads "0.0 °C".
            If temp.Contains("--") Then
                Me.lblBoardTemp.Text = StrDup(5, " ") & temp
            Else
                Single.TryParse(temp, System.Globalization.NumberStyles.Float, New Globalization.CultureInfo("En-US"), dbl)
                Me.lblBoardTemp.Text = StrDup(5, " ") & Format(dbl, "0.0") & " °C"
            End If

            SetStateLabels(board)

            ' For ports 1 and 2, a port is enabled only when "P<n> en" is exactly "yes" after
            ' trimming. Its output shows as active for any "T<n> state" value other than
            ' "Disabled". A missing variable or control leaves that property unchanged.
            For i As Integer = 1 To 2

                variable = board.Variables("P" & i & " en")
                If variable IsNot Nothing Then
                    Dim ipPort As Unm4PanelIpPort = DirectCast(Me.GetControlByName("Unm4PanelPort" & i), Unm4PanelIpPort)
                    If ipPort IsNot Nothing Then
                        ipPort.Enabled = variable.CurrentValue.Trim = "yes"
                    End If
                End If


                variable = board.Variables("T" & i & " state")
                If variable IsNot Nothing Then
                    Dim ipPort As Unm4PanelIpPort = DirectCast(Me.GetControlByName("Unm4PanelPort" & i), Unm4PanelIpPort)
                    If ipPort IsNot Nothing Then
                        ipPort.OutputActive = variable.CurrentValue.Trim <> "Disabled"
                    End If
                End If

            Next


            For i As Integer = 6 To 9

                variable = board.Variables("P" & i & " en")
                ' The i < 9 test means port 9's Enabled is never set here, even if "P9 en" exists;
                ' only its OutputActive follows "T9 state".
                If i < 9 AndAlso variable IsNot Nothing Then
                    Dim ipPort As Unm4PanelIpPort = DirectCast(Me.GetControlByName("Unm4PanelPort" & i), Unm4PanelIpPort)
                    If ipPort IsNot Nothing Then
                        ipPort.Enabled = variable.CurrentValue.Trim = "yes"
                    End If
                End If

                variable = board.Variables("T" & i & " state")
                If variable IsNot Nothing Then
                    Dim ipPort As Unm4PanelIpPort = DirectCast(Me.GetControlByName("Unm4PanelPort" & i), Unm4PanelIpPort)
                    If ipPort IsNot Nothing Then
                        ipPort.OutputActive = variable.CurrentValue.Trim <> "Disabled"
                    End If
                End If

            Next

            ' Rx and Tx of ASI ports 3 to 5 are enabled or disabled separately. Each side turns
            ' off only when its own mode variable reads "Disabled".
            For i As Integer = 3 To 5

                variable = board.Variables("R" & i & " mode")
                If variable IsNot Nothing Then
                    Dim asiPort As Unm4PanelAsiPort = DirectCast(Me.GetControlByName("AsiPort" & i & "Rx"), Unm4PanelAsiPort)
                    If asiPort IsNot Nothing Then
                        asiPort.Enabled = variable.CurrentValue.Trim <> "Disabled"
                    End If
                End If


                variable = board.Variables("T" & i & " mode")
                If variable IsNot Nothing Then
                    Dim asiPort As Unm4PanelAsiPort = DirectCast(Me.GetControlByName("AsiPort" & i & "Tx"), Unm4PanelAsiPort)
                    If asiPort IsNot Nothing Then
                        asiPort.Enabled = variable.CurrentValue.Trim <> "Disabled"
                    End If
                End If

            Next


            variable = board.Variables("R11 mode")
            If variable IsNot Nothing Then
                Me.AsiPort11Rx.Enabled = variable.CurrentValue.Trim <> "Disabled"
            End If


            variable = board.Variables("T11 mode")
            If variable IsNot Nothing Then
                Me.AsiPort11Tx.Enabled = variable.CurrentValue.Trim <> "Disabled"
            End If


            variable = board.Variables("P10 en")
            If variable IsNot Nothing Then
                ' This test is the reverse of the IP ports' test: the STM-1 panel stays enabled
                ' for any value except "no", so an unexpected value still leaves it enabled.
                Me.pnlSTM1.Enabled = variable.CurrentValue.Trim <> "no"
            End If


            ' The version labels read DSP, FPGA and HW straight from the variable table, with none
            ' of the Nothing checks used for the port variables.
            temp = board.Variables("DSP").CurrentValue.Trim
            Me.lblDSP.Text = temp

            temp = board.Variables("FPGA").CurrentValue.Trim
            Me.lblFPGA.Text = temp

            temp = board.Variables("HW").CurrentValue.Trim
            Me.lblHW.Text = temp

        End If

    End Sub

    ''' <summary>
    ''' The SFP index picks both the title and the prefix: SfpIndex 6 opens "SFP 6" with prefix "ETH
    ''' 6". The third argument is always Nothing here.
    ''' </summary>
    Private Sub Unm4PanelIpPort_SetButtonClick(ByVal sender As Unm4PanelIpPort)

        MyBase.ShowSetPanel("SFP " & sender.SfpIndex, "ETH " & sender.SfpIndex, Nothing)


    End Sub

    ''' <summary>
    ''' For example, the Rx control of ASI port 3 opens a panel titled "SFP 3 - Rx" with prefix
    ''' "Rx3", and its Tx control opens "SFP 3 - Tx" with "Tx3".
    ''' </summary>
    Private Sub Unm4PanelAsiPort_SetButtonClick(ByVal sender As Unm4PanelAsiPort)

        Dim title As String = "SFP " & sender.SfpIndex
        Dim prefix As String

        If sender.Direction = Unm4PanelAsiPort.Unm4PanelAsiPortDirection.Rx Then
            title &= " - Rx"
            prefix = "Rx" & sender.SfpIndex
        Else
            title &= " - Tx"
            prefix = "Tx" & sender.SfpIndex
        End If

        Me.ShowSetPanel(title, prefix, Nothing)

    End Sub

#Region "STM-1"

    Private Sub sbtSTM1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtSTM1.Click

        Dim variable As Mainframe.Board.MenuVariable

        ' The settings panel gets only the "P10 en" variable. Nothing opens if the board has no
        ' such variable.
        variable = Me.board.Variables("P10 en")
        If variable IsNot Nothing Then
            Me.ShowSetPanel("SFP 10", {variable})
        End If


    End Sub

#End Region



#Region "IP Ports"

    Private Sub sbtIpSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtIpSwitch.Click

        ' Clicks are ignored while the switch panel is already visible. The button is disabled
        ' during the read because ReadXmlData pumps messages with DoEvents, which could otherwise
        ' deliver a second click and start a second read.
        If Not Me.EthSwitchPanel.Visible Then

            Me.sbtIpSwitch.Enabled = False

            Dim data As XmlDocument

            Try
                data = Me.ReadXmlData()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                Me.sbtIpSwitch.Enabled = True
                Exit Sub
            End Try

            ' ReadXmlData returns Nothing when the XML was corrupt and the user declined to load a
            ' file. In that case the panel stays hidden, and the button is still re-enabled below.
            If data IsNot Nothing Then

                Try
                    Me.EthSwitchPanel.SetGuiFromXmlData(data)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                    Me.sbtIpSwitch.Enabled = True
                    Exit Sub
                End Try

                ' The panel is centred inside this control. For example, a width of 800 with a
                ' panel width of 500 gives Left = 150. Odd differences give a .5 result, which is
                ' rounded when assigned to the Integer property.
                Me.EthSwitchPanel.Left = (Me.Width - Me.EthSwitchPanel.Width) / 2
                Me.EthSwitchPanel.Top = (Me.Height - Me.EthSwitchPanel.Height) / 2
                Me.EthSwitchPanel.Visible = True
                Me.EthSwitchPanel.BringToFront()

            End If

            Me.sbtIpSwitch.Enabled = True

        End If

    End Sub

    Private Sub sbtAsiIp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtAsiIp.Click

        MyBase.ShowSetPanel("ASI / IP", "ASI IP", Nothing)

    End Sub

    Private Sub sbtIpStatistics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtIpStatistics.Click

        ' The menu opens at the top-right corner of pnlIpSwitch, just beside it.
        cmsIpStatistics.Show(Me.pnlIpSwitch, New Point(pnlIpSwitch.Width, 0))

    End Sub

    Private Sub IpStatisticsItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim variables As New List(Of Mainframe.Board.MenuVariable)

        ' sender is late-bound here, so the code relies only on the clicked object having a Text
        ' property. The two named branches pick fixed "Mod" or "Dem" counter variables; the
        ' constructor itself adds only "SFP n" items.
        If sender.Text = "MODULATOR" Then
            variables.Add(Me.board.Variables("Mod MF"))
            variables.Add(Me.board.Variables("Mod BF"))
            variables.Add(Me.board.Variables("Mod VTF"))
            variables.Add(Me.board.Variables("Mod PTPF"))
        ElseIf sender.Text = "DEMODULATOR" Then
            variables.Add(Me.board.Variables("Dem UF"))
            variables.Add(Me.board.Variables("Dem MF"))
            variables.Add(Me.board.Variables("Dem BF"))
            variables.Add(Me.board.Variables("Dem VTF"))
            variables.Add(Me.board.Variables("Dem PTPF"))
        Else
            ' Substring(4) drops "SFP ", and the rest is converted to Integer: "SFP 10" gives 10,
            ' and the keys become "R10 DOF" through "T10 TDB". Text without a number after the
            ' prefix makes the conversion throw.
            Dim port As Integer = sender.Text.Substring(4)
            ' Eight receive counters are followed by seven transmit counters. The transmit side
            ' has TDB in place of the receive side's OLF and ULF. Names missing from the board are
            ' still added as they come back from the lookup.
            variables.Add(Me.board.Variables("R" & port & " DOF"))
            variables.Add(Me.board.Variables("R" & port & " UF"))
            variables.Add(Me.board.Variables("R" & port & " MF"))
            variables.Add(Me.board.Variables("R" & port & " BF"))
            variables.Add(Me.board.Variables("R" & port & " VTF"))
            variables.Add(Me.board.Variables("R" & port & " PTPF"))
            variables.Add(Me.board.Variables("R" & port & " OLF"))
            variables.Add(Me.board.Variables("R" & port & " ULF"))
            variables.Add(Me.board.Variables("T" & port & " DOF"))
            variables.Add(Me.board.Variables("T" & port & " UF"))
            variables.Add(Me.board.Variables("T" & port & " MF"))
            variables.Add(Me.board.Variables("T" & port & " BF"))
            variables.Add(Me.board.Variables("T" & port & " VTF"))
            variables.Add(Me.board.Variables("T" & port & " PTPF"))
            variables.Add(Me.board.Variables("T" & port & " TDB"))
        End If

        Me.ShowSetPanel(sender.Text & " Statistics", variables.ToArray)

    End Sub

    Private Sub sbtSTM1Statistics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtSTM1Statistics.Click

        Dim variables As New List(Of Mainframe.Board.MenuVariable)

        ' The STM-1 view always lists four receive counters and then four transmit counters, all
        ' under port 10.
        variables.Add(board.Variables("R10 B1P8"))
        variables.Add(board.Variables("R10 LOF"))
        variables.Add(board.Variables("R10 LOS"))
        variables.Add(board.Variables("R10 SES"))
        variables.Add(board.Variables("T10 B1P8"))
        variables.Add(board.Variables("T10 LOF"))
        variables.Add(board.Variables("T10 LOS"))
        variables.Add(board.Variables("T10 SES"))

        Me.ShowSetPanel("STM-1 Statistics", variables.ToArray)


    End Sub

    Private Sub btnResetStatistics_Click(sender As Object, e As EventArgs) Handles btnResetStatistics.Click
        ' Nothing happens if the board has no "Reset Stat" variable. The button is disabled while
        ' the value is set and re-enabled in Finally, even when Set throws, so a failure cannot
        ' leave it stuck.
        Dim Var As Mainframe.Board.MenuVariable = board.Variables("Reset Stat")
        If Var Is Nothing Then Exit Sub
        btnResetStatistics.Enabled = False
        Try
            Var.Set("Yes", True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        Finally
            btnResetStatistics.Enabled = True
        End Try
    End Sub


#End Region

    Private Function ReadXmlData() As XmlDocument

        Dim mf As Mainframe = Me.ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame
        Dim data() As Byte
        Dim xmldoc As XmlDocument = Nothing
        Dim form As dlgStatus
        Dim filename As String



        ' The outer loop runs more than once only when a corrupt configuration is replaced from a
        ' local file. In that case it goes back to the top and reads the board again. Every other
        ' path either leaves with Exit Do or throws.
        Do

            form = New dlgStatus

            With form
                ' The status dialog is centred over the parent form and shown without blocking, so
                ' this method keeps running while it is visible.
                .Left = Me.ParentForm.Left + (Me.ParentForm.Width - .Width) / 2
                .Top = Me.ParentForm.Top + (Me.ParentForm.Height - .Height) / 2
                .pct.Visible = True
                .pBar.Visible = True
                .pBar.Style = ProgressBarStyle.Marquee
                .pBar.MarqueeAnimationSpeed = 10
                .pct.Image = My.Resources.download
                .lbl.Text = "Reading IP Switch configuration"
                .Show(Me)
            End With


            'Disable board polling from mainframe manager
            ParentSlotPanel.ParentManager.StopRemoteMenuAcquisition()

            ' The temporary file name holds the slot number, so reads for different slots use
            ' different remote files.
            filename = "/tmp/MesConfig_slot" & CInt(ParentSlotPanel.BoardLocation) & ".xml"

            ' Waits for any refresh the manager has already started to finish after polling is
            ' stopped, pumping messages so the UI stays responsive.
            Do
                Application.DoEvents()
            Loop Until Not ParentSlotPanel.ParentManager.Refreshing

            ' An existing temporary file is treated as another user's read in progress. The dialog
            ' is closed and polling restarted before the throw, as on every failure path below.
            If mf.FileExists(filename) Then
                form.Close()
                ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
                Throw New Exception("Other user is reading configuration now." & vbCrLf & "Retry later.")
            Else
                If mf.UseEmp Then

                    Dim firstTry As Boolean = True
                    ' The read command is retried once: the first exception only clears firstTry
                    ' and loops again. A second failure removes the temporary file, restores
                    ' polling and rethrows the original exception.
                    Do
                        Try
                            mf.SendSystemCommand("spiflash -r " & filename & " /dev/slot" & CInt(ParentSlotPanel.BoardLocation) & "_7", 30000, Nothing)
                        Catch ex As Exception
                            If firstTry Then
                                firstTry = False
                                Continue Do
                            Else
                                Unm4Panel.DeleteReadFile(mf, filename)
                                form.Close()
                                ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
                                Throw
                            End If
                        End Try
                        Exit Do
                    Loop


                Else
                    Try
                        mf.Mfr2Compatibility.Telnet.PrimarySession.Connect(Common.SyremexUsername, Common.Mfr2SyremexPassword)
                    Catch ex As Exception
                        form.Close()
                        ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
                        Throw New Exception("Error opening session: " & ex.Message)
                    End Try

                    mf.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("spiflash -r " & filename & " /dev/qspi_slot" & CInt(ParentSlotPanel.BoardLocation) & "_7", 30000)

                    ' Pumps messages until the async write either completes or reports an error
                    ' text. A non-empty AsyncErrorMessage takes priority in the checks below.
                    Do
                        Application.DoEvents()
                    Loop Until mf.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete OrElse mf.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0

                    If mf.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                        Unm4Panel.DeleteReadFile(mf, filename)
                        form.Close()
                        ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
                        mf.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                        Throw New Exception("Error reading configuration: " & mf.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage)
                    End If

                    ' A completed command still counts as failed unless its response contains
                    ' "Done!".
                    If Not mf.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Contains("Done!") Then
                        Unm4Panel.DeleteReadFile(mf, filename)
                        form.Close()
                        ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
                        mf.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                        Throw New Exception("Error in response: " & mf.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse)
                    End If
                End If


                'Download file
                Try
                    data = mf.DownloadFile(filename)
                Catch ex As Exception
                    Unm4Panel.DeleteReadFile(mf, filename)
                    form.Close()
                    ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
                    mf.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                    Throw
                End Try


                'resize byte array to 8K
                Array.Resize(data, 8192)

                'Trim unused data from byte array
                For i As Integer = data.Length - 1 To 0 Step -1
                    If data(i) <> 255 Then
                        Array.Resize(data, i + 1)
                        Exit For
                    End If
                Next


                Try

                    xmldoc = New XmlDocument

                    Using memStream = New IO.MemoryStream(data)
                        xmldoc.Load(memStream)
                    End Using

                Catch ex As Exception

                    form.Close()

                    xmldoc = Nothing

                    ' On a parse failure the user may pick a local .isc file. Its bytes are passed
                    ' to the switch panel's WriteXml, and Continue Do reads the board again. If
                    ' the user declines, the dialog is cancelled or the file cannot be read,
                    ' xmldoc stays Nothing and is returned.
                    If MsgBox("Configuration file corrupted." & vbCrLf & "Do you want to load configuration from file?", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical) = MsgBoxResult.Yes Then

                        Using openfile = New OpenFileDialog

                            openfile.Filter = "IP Switch Configuration files|*.isc"

                            If openfile.ShowDialog = Windows.Forms.DialogResult.OK Then
                                Try
                                    Dim data2() As Byte = IO.File.ReadAllBytes(openfile.FileName)
                                    EthSwitchPanel.WriteXml(data2)
                                    Continue Do
                                Catch ex2 As Exception
                                    MsgBox(ex2.Message, MsgBoxStyle.Exclamation)
                                End Try
                            End If

                        End Using

                    End If

                End Try

            End If


            Exit Do
        Loop

        Try

            ' Removing the temporary file and closing the session are done on a best-effort basis.
            ' Any exception is swallowed so that polling is still restarted and the dialog closed.
            mf.DeleteFile(filename, True)

            If Not mf.UseEmp Then
                mf.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
            End If

        Catch ex As Exception
        End Try


        ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()


        form.Close()
        Return xmldoc

    End Function

    ''' <summary>
    ''' Each StateLabel names its own variable through VarName. Labels whose variable is missing
    ''' from the board keep their previous state.
    ''' </summary>
    Private Sub SetStateLabels(ByVal board As Mainframe.Board)

        Dim var As Mainframe.Board.MenuVariable

        Dim lblFields() As StateLabel = GetStateLabels(Me)
        For Each lbl As StateLabel In lblFields

            var = board.Variables(lbl.VarName)
            If var IsNot Nothing Then
                lbl.SetState(var)
            End If

        Next

    End Sub

    ''' <summary>
    ''' Searches the control tree depth-first, so a StateLabel is found at any nesting depth,
    ''' including inside other StateLabels. A non-zero child count is read as True.
    ''' </summary>
    Private Function GetStateLabels(ByVal ContainerControl As Control) As StateLabel()

        Dim lblList As New List(Of StateLabel)

        For Each c As Control In ContainerControl.Controls
            If TypeOf c Is StateLabel Then
                lblList.Add(DirectCast(c, StateLabel))
            End If
            If c.Controls.Count Then
                lblList.AddRange(GetStateLabels(c))
            End If
        Next

        Return lblList.ToArray

    End Function

    Private Function GetControlByName(ByVal Name As String) As Control

        ' Looks up an instance field named with a leading underscore, ignoring case, which is how
        ' WithEvents control members are stored. For example, "Unm4PanelPort6" matches
        ' "_Unm4PanelPort6". The method returns Nothing when no such field exists.
        Dim X As System.Reflection.FieldInfo = Me.GetType().GetField("_" & Name, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
        If X Is Nothing Then
            Return Nothing
        Else
            Return X.GetValue(Me)
        End If

    End Function

End Class
