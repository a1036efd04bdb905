' Keeps a board's front-panel view in step with its variables and opens settings panels for its
' ports. The constructor hooks the click events of the IP and ASI port sub-panels and of the IP
' statistics menu entries. It also resolves the board and adds a hidden switch panel. SetSystem
' then reads named board variables and turns them into enabled states, output flags, constellation
' settings and text labels. The two click handlers turn a port's SfpIndex, and for ASI ports its
' direction, into the title and suffix that ShowSetPanel receives.
Imports MyClasses.Mainframe
Imports MyClasses.Mainframe.TextFile
Imports System.Globalization

Partial Public Class Unm4Panel
    Inherits MiveTro.GraphicPanel

    ''' <summary>
    ''' Created in the constructor, hidden at first and added to this panel's Controls.
    ''' </summary>
    Private WithEvents EthSwitchPanel As Unm4IpSwitchPanel

    Public Sub New(parent As SlotPanel)
        MyBase.New(parent)

        InitializeComponent()

        ToolTip1.SetToolTip(sbtIpStatistics, "Show IP Statistics")
        ToolTip2.SetToolTip(sbtSTM1Statistics, "Show STM-1 Statistics")

        Dim i As Integer
        ' IP ports 1–2 and 6–9 share one handler, which tells them apart by the sender's SfpIndex.
        For i = 1 To 2
            AddHandler DirectCast(GetControlByName("Unm4PanelPort" & i), Unm4PanelIpPort).SetButtonClick, AddressOf Unm4PanelIpPort_SetButtonClick
        Next

        For i = 6 To 9
            AddHandler DirectCast(GetControlByName("Unm4PanelPort" & i), Unm4PanelIpPort).SetButtonClick, AddressOf Unm4PanelIpPort_SetButtonClick
        Next

        ' Each ASI port has separate Rx and Tx panels, and all eight share one handler that reads
        ' the sender's Direction.
        AddHandler AsiPort3Rx.SetButtonClick, AddressOf Unm4PanelAsiPort_SetButtonClick
        AddHandler AsiPort3Tx.SetButtonClick, AddressOf Unm4PanelAsiPort_SetButtonClick
        AddHandler AsiPort4Rx.SetButtonClick, AddressOf Unm4PanelAsiPort_SetButtonClick
        AddHandler AsiPort4Tx.SetButtonClick, AddressOf Unm4PanelAsiPort_SetButtonClick
        AddHandler AsiPort5Rx.SetButtonClick, AddressOf Unm4PanelAsiPort_SetButtonClick
        AddHandler AsiPort5Tx.SetButtonClick, AddressOf Unm4PanelAsiPort_SetButtonClick
        AddHandler AsiPort11Rx.SetButtonClick, AddressOf Unm4PanelAsiPort_SetButtonClick
        AddHandler AsiPort11Tx.SetButtonClick, AddressOf Unm4PanelAsiPort_SetButtonClick

        ' SetSystem reads every variable from this board, so it must be set before the first
        ' refresh.
        board = ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(ParentSlotPanel.BoardLocation)

        EthSwitchPanel = New Unm4IpSwitchPanel(Me)
        EthSwitchPanel.Visible = False
        Controls.Add(EthSwitchPanel)

        ' The visibility of Unm4PanelPort1 chooses between eight SFP entries and six; the
        ' six-entry list leaves out SFP 3 and SFP 4.
        If Unm4PanelPort1.Visible = True Then
            cmsIpStatistics.Items.Add("SFP 1")
            cmsIpStatistics.Items.Add("SFP 2")
            cmsIpStatistics.Items.Add("SFP 3")
            cmsIpStatistics.Items.Add("SFP 4")
            cmsIpStatistics.Items.Add("SFP 6")
            cmsIpStatistics.Items.Add("SFP 7")
            cmsIpStatistics.Items.Add("SFP 8")
            cmsIpStatistics.Items.Add("SFP 9")
        Else
            cmsIpStatistics.Items.Add("SFP 1")
            cmsIpStatistics.Items.Add("SFP 2")
            cmsIpStatistics.Items.Add("SFP 6")
            cmsIpStatistics.Items.Add("SFP 7")
            cmsIpStatistics.Items.Add("SFP 8")
            cmsIpStatistics.Items.Add("SFP 9")
        End If

        cmsIpStatistics.Items.Add("MODULATOR")
        cmsIpStatistics.Items.Add("DEMODULATOR")

        ' This runs after all Add calls, so every entry, including MODULATOR and DEMODULATOR, gets
        ' the click handler.
        For Each it As ToolStripMenuItem In cmsIpStatistics.Items
            AddHandler it.Click, AddressOf IpStatisticsItem_Click
        Next


        ' This runs last, after EthSwitchPanel has been added to Controls.
        DoubleBufferControls(Me)
    End Sub

    Public Overrides Sub SetSystem()
        MyBase.SetSystem()

        ' The refresh stops here if the owning manager is disposed, so no child control is
        ' touched.
        If ParentSlotPanel.ParentManager.IsDisposed = True Then
            Exit Sub
        End If

        Dim var As Board.MenuVariable

        Dim state As String
        Dim tempStr = board.Variables.Item("Board Temp").CurrentValue.Trim
        Dim versionStr As String
        Dim temp As Single

        ' A reading that contains "--" is shown unchanged. Otherwise it is parsed with en-US
        ' rules, so a dot is the decimal separator whatever the host culture. For example, "41.27"
        ' becomes five spaces followed by "41.3 °C". If parsing fails, temp stays 0 and the label
        ' shows "0.0 °C".
        If tempStr.Contains("--") Then
            lblBoardTemp.Text = StrDup(5, " ") & tempStr
        Else
            Single.TryParse(tempStr, NumberStyles.Float, New CultureInfo("En-US"), temp)
            lblBoardTemp.Text = StrDup(5, " ") & Format(temp, "0.0") & " °C"
        End If

        SetStateLabels(board)

        Dim i As Integer

        ' For i = 2, "P2 en" equal to "yes" enables Unm4PanelPort2. "T2 state" set to anything but
        ' "Disabled" marks its output active. Either variable can be absent, and then that
        ' property is left unchanged.
        For i = 1 To 2
            var = board.Variables.Item("P" & i & " en")
            If var Is Nothing = False Then
                Dim IpPortPanel = DirectCast(GetControlByName("Unm4PanelPort" & i), Unm4PanelIpPort)
                If IpPortPanel Is Nothing = False Then
                    IpPortPanel.Enabled = var.CurrentValue.Trim = "yes"
                End If
            End If

            var = board.Variables.Item("T" & i & " state")
            If var Is Nothing = False Then
                Dim IpPortPanel = DirectCast(GetControlByName("Unm4PanelPort" & i), Unm4PanelIpPort)
                If IpPortPanel Is Nothing = False Then
                    IpPortPanel.OutputActive = var.CurrentValue.Trim <> "Disabled"
                End If
            End If
        Next

        For i = 6 To 9
            var = board.Variables.Item("P" & i & " en")
            ' Port 9 never has its Enabled set from "P9 en"; only its output state is refreshed.
            If i < 9 Then
                If var Is Nothing = False Then
                    Dim IpPortPanel = DirectCast(GetControlByName("Unm4PanelPort" & i), Unm4PanelIpPort)
                    If IpPortPanel Is Nothing = False Then
                        IpPortPanel.Enabled = var.CurrentValue.Trim = "yes"
                    End If
                End If
            End If

            var = board.Variables.Item("T" & i & " state")
            If var Is Nothing = False Then
                Dim IpPortPanel = DirectCast(GetControlByName("Unm4PanelPort" & i), Unm4PanelIpPort)
                If IpPortPanel Is Nothing = False Then
                    IpPortPanel.OutputActive = var.CurrentValue.Trim <> "Disabled"
                End If
            End If
        Next

        ' The Rx and Tx panels of ASI ports 3–5 are enabled on their own, from "R{i} mode" and
        ' "T{i} mode". Any value except "Disabled" enables the panel.
        For i = 3 To 5
            var = board.Variables.Item("R" & i & " mode")
            If var Is Nothing = False Then
                Dim asiPortPanel = DirectCast(GetControlByName("AsiPort" & i & "Rx"), Unm4PanelAsiPort)
                If asiPortPanel Is Nothing = False Then
                    asiPortPanel.Enabled = var.CurrentValue.Trim <> "Disabled"
                End If
            End If

            var = board.Variables.Item("T" & i & " mode")
            If var Is Nothing = False Then
                Dim asiPortPanel = DirectCast(GetControlByName("AsiPort" & i & "Tx"), Unm4PanelAsiPort)
                If asiPortPanel Is Nothing = False Then
                    asiPortPanel.Enabled = var.CurrentValue.Trim <> "Disabled"
                End If
            End If
        Next

        var = board.Variables.Item("R11 mode")
        If var Is Nothing = False Then
            AsiPort11Rx.Enabled = var.CurrentValue.Trim <> "Disabled"
        End If
        var = board.Variables.Item("T11 mode")
        If var Is Nothing = False Then
            AsiPort11Tx.Enabled = var.CurrentValue.Trim <> "Disabled"
        End If

        ' Only the exact text "enabled" counts as on, and slbMod follows the modulator panel's
        ' state.
        var = board.Variables.Item("Mod")
        If var Is Nothing = False Then
            state = var.CurrentValue.Trim
            pnlModulator.Enabled = (state = "enabled")
            slbMod.Enabled = pnlModulator.Enabled
        End If

        var = board.Variables.Item("P10 en")
        If var Is Nothing = False Then
            pnlSTM1.Enabled = (var.CurrentValue.Trim = "yes")
        End If

        var = board.Variables.Item("Dem Main")
        If var Is Nothing = False Then
            pnlDemodulatorM.Enabled = (var.CurrentValue.Trim = "enabled")
        End If

        var = board.Variables.Item("Dem Div")
        If var Is Nothing = False Then
            pnlDemodulatorD.Enabled = (var.CurrentValue.Trim = "enabled")
        End If

        var = board.Variables.Item("Min Const")
        If var Is Nothing = False Then
            ' CInt throws on text that isn't numeric. The range bounds are assigned before
            ' CurrentConst is set from "Mod M".
            Unm4ConstControlMod.MinConstOrder = CInt(var.CurrentValue.Trim)
        End If
        var = board.Variables.Item("Max Const")
        If var Is Nothing = False Then
            Unm4ConstControlMod.MaxConstOrder = CInt(var.CurrentValue.Trim)
        End If

        var = board.Variables.Item("Mod M")
        If var Is Nothing = False Then
            Unm4ConstControlMod.CurrentConst = var.CurrentValue.Trim
        End If

        ' A value containing "QPSK" or "QAM", for example "16QAM", counts as locked. The label
        ' then shows "Locked" and the constellation control gets the full text. Any other value
        ' goes to the label as it is, and the constellation control keeps its previous value.
        var = board.Variables.Item("Dem M")
        If var Is Nothing = False Then
            state = var.CurrentValue.Trim
            If state.Contains("QPSK") OrElse state.Contains("QAM") Then
                slblDemodStateM.SetState("Locked")
                Unm4ConstControlM.CurrentConst = state
            Else
                slblDemodStateM.SetState(state)
            End If
        End If

        ' Same rule as the main demodulator, applied to the diversity path and its own label and
        ' constellation control.
        var = board.Variables.Item("Dem D")
        If var Is Nothing = False Then
            state = var.CurrentValue.Trim
            If state.Contains("QPSK") OrElse state.Contains("QAM") Then
                slblDemodStateD.SetState("Locked")
                Unm4ConstControlD.CurrentConst = state
            Else
                slblDemodStateD.SetState(state)
            End If
        End If

        ' Unlike the variables above, the four version variables are read without a Nothing check.
        versionStr = board.Variables.Item("DSP").CurrentValue.Trim
        lblDSP.Text = versionStr

        versionStr = board.Variables.Item("FPGA").CurrentValue.Trim
        lblFPGA.Text = versionStr

        versionStr = board.Variables.Item("CPLD").CurrentValue.Trim
        lblCPLD.Text = versionStr

        versionStr = board.Variables.Item("RamDisk").CurrentValue.Trim
        lblRamDisk.Text = versionStr

    End Sub

    Private Sub Unm4PanelIpPort_SetButtonClick(sender As Unm4PanelIpPort)
        ' SfpIndex 6 opens a panel titled "SFP 6" with the suffix "ETH 6".
        MyBase.ShowSetPanel("SFP " & sender.SfpIndex, "ETH " & sender.SfpIndex, Nothing)
    End Sub

    Private Sub Unm4PanelAsiPort_SetButtonClick(sender As Unm4PanelAsiPort)
        ' For the Rx panel of port 4, the title becomes "SFP 4 - Rx" and the suffix "Rx4".
        Dim title = "SFP " & sender.SfpIndex

        Dim sufix As String
        If sender.Direction = Unm4PanelAsiPort.Unm4PanelAsiPortDirection.Rx Then
            title &= " - Rx"
            sufix = "Rx" & sender.SfpIndex
        Else
            title &= " - Tx"
            sufix = "Tx" & sender.SfpIndex
        End If

        MyBase.ShowSetPanel(title, sufix, Nothing)

    End Sub

End Class
