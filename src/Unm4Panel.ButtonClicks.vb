' Handles the buttons and menu items of this board panel, mostly by collecting named board
' variables and passing them to ShowSetPanel for display or editing. The IP switch button takes a
' longer path: ReadXmlData pauses remote menu acquisition, has the frame dump the board's flash to
' a per-slot file, downloads it, parses it as XML and restarts acquisition on every exit. The
' resulting document goes into EthSwitchPanel, which is then centred and shown. Helpers at the end
' find StateLabel controls recursively and refresh them from a board, or fetch a control by name
' through reflection.
Imports System.Xml
Imports System.Reflection
Imports MyClasses.Mainframe

Partial Public Class Unm4Panel
    Inherits MiveTro.GraphicPanel

    ''' <summary>
    ''' The set panel opens only when the board has the variable; an absent key does nothing.
    ''' </summary>
    Private Sub sbtSTM1_Click(sender As Object, e As EventArgs) Handles sbtSTM1.Click
        Dim var As Board.MenuVariable = board.Variables("P10 en")
        If var IsNot Nothing Then
            ShowSetPanel("SFP 10", New Board.MenuVariable() {var})
        End If
    End Sub
    ''' <summary>
    ''' A click while the panel is already visible is ignored. The button stays disabled during the
    ''' read because ReadXmlData pumps messages with Application.DoEvents, which would otherwise let
    ''' a second click start another read. Every exit path re-enables it.
    ''' </summary>
    Private Sub sbtIpSwitch_Click(sender As Object, e As EventArgs) Handles sbtIpSwitch.Click
        If Not EthSwitchPanel.Visible Then
            sbtIpSwitch.Enabled = False
            Dim XData As XmlDocument
            Try
                XData = ReadXmlData()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                sbtIpSwitch.Enabled = True
                Exit Sub
            End Try
            ' ReadXmlData returns Nothing when the stored XML was corrupt and no replacement was
            ' loaded; the panel then stays hidden.
            If XData IsNot Nothing Then
                Try
                    EthSwitchPanel.SetGuiFromXmlData(XData)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                    sbtIpSwitch.Enabled = True
                    Exit Sub
                End Try
                ' Centres the panel within this control before showing it on top of its siblings.
                EthSwitchPanel.Left = (Me.Width - EthSwitchPanel.Width) / 2
                EthSwitchPanel.Top = (Me.Height - EthSwitchPanel.Height) / 2
                EthSwitchPanel.Visible = True
                EthSwitchPanel.BringToFront()
            End If
            sbtIpSwitch.Enabled = True
        End If
    End Sub
    Private Sub sbtAsiIp_Click(sender As System.Object, e As System.EventArgs) Handles sbtAsiIp.Click
        MyBase.ShowSetPanel("ASI / IP", "ASI IP", Nothing)
    End Sub
    Private Sub sbtIpStatistics_Click(sender As System.Object, e As System.EventArgs) Handles sbtIpStatistics.Click
        ' Opens the statistics context menu at the top right corner of pnlIpSwitch.
        cmsIpStatistics.Show(pnlIpSwitch, New Point(pnlIpSwitch.Width, 0))
    End Sub
    Private Sub sbtModulator_Click(sender As System.Object, e As System.EventArgs) Handles sbtModulator.Click
        Dim vars As New List(Of Board.MenuVariable)
        vars.Add(board.Variables("Mod"))
        vars.Add(board.Variables("Min Const"))
        vars.Add(board.Variables("Max Const"))
        ShowSetPanel("MODULATOR", vars.ToArray)
    End Sub
    Private Sub sbtDemodulatorM_Click(sender As System.Object, e As System.EventArgs) Handles sbtDemodulatorM.Click
        Dim var As Board.MenuVariable = board.Variables("Dem Main")
        If var IsNot Nothing Then
            ShowSetPanel("DEMODULATOR M", New Board.MenuVariable() {var})
        End If
    End Sub
    Private Sub sbtDemodulatorD_Click(sender As System.Object, e As System.EventArgs) Handles sbtDemodulatorD.Click
        Dim var As Board.MenuVariable = board.Variables("Dem Div")
        If var IsNot Nothing Then
            ShowSetPanel("DEMODULATOR D", New Board.MenuVariable() {var})
        End If
    End Sub
    ''' <summary>
    ''' Chooses the variable set from the clicked item's Text, read through late binding on sender,
    ''' so item captions must match these branches exactly.
    ''' </summary>
    Private Sub IpStatisticsItem_Click(sender As System.Object, e As System.EventArgs)
        Dim vars As New List(Of Board.MenuVariable)
        If sender.Text = "MODULATOR" Then
            vars.Add(board.Variables("Mod MF"))
            vars.Add(board.Variables("Mod BF"))
            vars.Add(board.Variables("Mod VTF"))
            vars.Add(board.Variables("Mod PTPF"))
        ElseIf sender.Text = "DEMODULATOR" Then
            vars.Add(board.Variables("Dem UF"))
            vars.Add(board.Variables("Dem MF"))
            vars.Add(board.Variables("Dem BF"))
            vars.Add(board.Variables("Dem VTF"))
            vars.Add(board.Variables("Dem PTPF"))
        Else
            ' Any other caption must have a number from its fifth character on. For example, a
            ' five-character caption ending in "2" gives index 2 and requests "R2 DOF" through "R2
            ' ULF" and "T2 DOF" through "T2 TDB".
            Dim index As Integer = CInt(sender.Text.Substring(4))
            vars.Add(board.Variables("R" & CStr(index) & " DOF"))
            vars.Add(board.Variables("R" & CStr(index) & " UF"))
            vars.Add(board.Variables("R" & CStr(index) & " MF"))
            vars.Add(board.Variables("R" & CStr(index) & " BF"))
            vars.Add(board.Variables("R" & CStr(index) & " VTF"))
            vars.Add(board.Variables("R" & CStr(index) & " PTPF"))
            vars.Add(board.Variables("R" & CStr(index) & " OLF"))
            vars.Add(board.Variables("R" & CStr(index) & " ULF"))
            vars.Add(board.Variables("T" & CStr(index) & " DOF"))
            vars.Add(board.Variables("T" & CStr(index) & " UF"))
            vars.Add(board.Variables("T" & CStr(index) & " MF"))
            vars.Add(board.Variables("T" & CStr(index) & " BF"))
            vars.Add(board.Variables("T" & CStr(index) & " VTF"))
            vars.Add(board.Variables("T" & CStr(index) & " PTPF"))
            vars.Add(board.Variables("T" & CStr(index) & " TDB"))
        End If
        ShowSetPanel(sender.Text & " Statistics", vars.ToArray)
    End Sub
    Private Sub sbtSTM1Statistics_Click(sender As System.Object, e As System.EventArgs) Handles sbtSTM1Statistics.Click
        Dim vars As New List(Of Board.MenuVariable)
        vars.Add(board.Variables("R10 B1P8"))
        vars.Add(board.Variables("R10 LOF"))
        vars.Add(board.Variables("R10 LOS"))
        vars.Add(board.Variables("R10 SES"))
        vars.Add(board.Variables("T10 B1P8"))
        vars.Add(board.Variables("T10 LOF"))
        vars.Add(board.Variables("T10 LOS"))
        vars.Add(board.Variables("T10 SES"))
        ShowSetPanel("STM-1 Statistics", vars.ToArray)
    End Sub
    Private Sub btnResetStatistics_Click(sender As System.Object, e As System.EventArgs) Handles btnResetStatistics.Click
        Dim Var As Board.MenuVariable = board.Variables("Reset Stat")
        If Var IsNot Nothing Then
            btnResetStatistics.Enabled = False
            Try
                ' The button is disabled while the write runs and is always re-enabled in Finally,
                ' even when Set throws.
                Var.Set("Yes", True)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            Finally
                btnResetStatistics.Enabled = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns the parsed configuration, or Nothing if parsing failed and the user declined or
    ''' cancelled the file replacement. Other failures are thrown with a message for the caller to
    ''' show.
    ''' </summary>
    Private Function ReadXmlData() As XmlDocument
        Dim Frame As MyClasses.Mainframe = ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame
        Dim FileData() As Byte
        Dim doc As XmlDocument = Nothing
' Reached again after the user supplies a replacement file, so the whole read starts over with a
' new status dialog.
TryAgain:
        Dim status As New dlgStatus
        status.Left = Me.ParentForm.Left + (Me.ParentForm.Width - status.Width) / 2
        status.Top = Me.ParentForm.Top + (Me.ParentForm.Height - status.Height) / 2
        status.pct.Visible = True
        status.pBar.Visible = True
        status.pBar.Style = ProgressBarStyle.Marquee
        status.pBar.MarqueeAnimationSpeed = 10
        status.pct.Image = My.Resources.download
        status.lbl.Text = "Reading IP Switch configuration"
        status.Show(Me)

        ' Acquisition is stopped so the dump does not compete with menu polling, and every later
        ' exit path restarts it. The loop below pumps messages until any refresh already in
        ' progress has finished.
        ParentSlotPanel.ParentManager.StopRemoteMenuAcquisition()
        Dim filename As String = "/tmp/MesConfig_slot" & ParentSlotPanel.BoardLocation & ".xml"

        Do
            Application.DoEvents()
        Loop While ParentSlotPanel.ParentManager.Refreshing

        ' The per-slot file acts as a lock. If it already exists, another session is mid-read, so
        ' the method gives up rather than overwrite it.
        If Frame.FileExists(filename) Then
            status.Close()
            ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
            Throw New Exception("Other user is reading configuration now." & vbCrLf & "Retry later.")
        End If
        ' Without the telnet path, the flash dump runs as a system command with a 30000 timeout,
        ' and the first failure is retried once through Retry2.
        If Frame.UseEmp Then
            Dim retry As Boolean = True
Retry2:
            Try
                Frame.SendSystemCommand("spiflash -r " & filename & " /dev/slot" & ParentSlotPanel.BoardLocation & "_7", 30000, Nothing)
            Catch ex As Exception
                If retry Then
                    retry = False
                    GoTo Retry2
                Else
                    status.Close()
                    ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
                    DeleteReadFile(Frame, filename)
                    Throw
                End If
            End Try
        Else
            Try
                Frame.Mfr2Compatibility.Telnet.PrimarySession.Connect(SyremexUsername, Mfr2SyremexPassword)
            Catch ex As Exception
                status.Close()
                ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
                Throw New Exception("Error opening session: " & ex.Message)
            End Try
            ' The command runs asynchronously. The loop pumps messages until it completes or
            ' reports an error, and success additionally requires "Done!" in the response.
            Frame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("spiflash -r " & filename & " /dev/qspi_slot" & ParentSlotPanel.BoardLocation & "_7", 30000)
            Do
                Application.DoEvents()
            Loop While (Not Frame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete AndAlso Frame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length <= 0)
            If Frame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                status.Close()
                ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
                DeleteReadFile(Frame, filename)
                Frame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                Throw New Exception("Error reading configuration: " & Frame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage)
            End If
            If Not Frame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Contains("Done!") Then
                status.Close()
                ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
                DeleteReadFile(Frame, filename)
                Frame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                Throw New Exception("Error in response: " & Frame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse)
            End If
        End If
        Try
            FileData = Frame.DownloadFile(filename)
        Catch ex As Exception
            status.Close()
            ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
            DeleteReadFile(Frame, filename)
            Frame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
            Throw
        End Try

        ' Fixes the buffer at 8192 bytes, truncating or zero-padding, then drops trailing 255
        ' bytes. For example, if the last byte that is not 255 sits at index 4999, the array
        ' becomes 5000 bytes. If every byte is 255, no trim happens and all 8192 bytes remain.
        Array.Resize(FileData, 8192)
        For i = FileData.Length - 1 To 0 Step -1
            If FileData(i) <> 255 Then
                Array.Resize(FileData, i + 1)
                Exit For
            End If
        Next

        Try
            doc = New Xml.XmlDocument
            Using stream As New IO.MemoryStream(FileData)
                doc.Load(stream)
            End Using
        Catch ex As Exception
            status.Close()
            doc = Nothing
            ' On a parse failure, the user may pick a local .isc file. Its bytes are written back
            ' through EthSwitchPanel.WriteXml and the read is repeated from TryAgain. A failure in
            ' that step is only shown, and the method falls through to return Nothing.
            If MsgBox("Configuration file corrupted." & vbCrLf & "Do you want to load configuration from file?", MsgBoxStyle.Exclamation Or MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Using ofd As New OpenFileDialog
                    ofd.Filter = "IP Switch Configuration files|*.isc"
                    If ofd.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                        Try
                            Dim FileData2() As Byte = IO.File.ReadAllBytes(ofd.FileName)
                            EthSwitchPanel.WriteXml(FileData2)
                            GoTo TryAgain
                        Catch ex2 As Exception
                            MsgBox(ex2.Message, MsgBoxStyle.Exclamation)
                        End Try
                    End If
                End Using
            End If
        End Try

        ' Cleanup failures here are ignored so that a successfully parsed document is still
        ' returned.
        Try
            Frame.DeleteFile(filename, True)
            If Not Frame.UseEmp Then Frame.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
        Catch ex As Exception

        End Try

        ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
        status.Close()
        Return doc
    End Function
    ''' <summary>
    ''' Deletes the temporary dump and swallows any error, so it can be called on failure paths
    ''' without hiding the original exception.
    ''' </summary>
    Friend Shared Sub DeleteReadFile(ByVal Frame As MyClasses.Mainframe, ByVal fileName As String)
        Try
            Frame.DeleteFile(fileName, True)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Labels whose VarName does not exist on the given board keep their current state.
    ''' </summary>
    Private Sub SetStateLabels(ByVal slotBoard As Board)
        Dim LabelArray() As StateLabel = GetStateLabels(Me)
        For Each lbl As StateLabel In LabelArray
            Dim Var As Board.MenuVariable = slotBoard.Variables(lbl.VarName)
            If Var IsNot Nothing Then
                lbl.SetState(Var)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Walks the control tree depth first. A nonzero Controls.Count counts as True, so only
    ''' containers are descended into.
    ''' </summary>
    Private Function GetStateLabels(ByVal ContainerControl As Control) As StateLabel()
        Dim labels As New List(Of StateLabel)
        For Each c As Control In ContainerControl.Controls
            If TypeOf c Is StateLabel Then labels.Add(CType(c, StateLabel))
            If c.Controls.Count Then
                labels.AddRange(GetStateLabels(c))
            End If
        Next
        Return labels.ToArray
    End Function
    Private Function GetControlByName(ByVal Name As String) As Control
        ' Looks for an instance field named "_" plus Name, ignoring case, which matches the
        ' underscore-prefixed fields that back WithEvents controls in Visual Basic. The method
        ' returns Nothing when no such field exists.
        Dim fi As FieldInfo = Me.GetType.GetField("_" & Name, BindingFlags.Instance Or BindingFlags.IgnoreCase Or BindingFlags.Public Or BindingFlags.NonPublic)
        If fi Is Nothing Then Return Nothing
        Return fi.GetValue(Me)
    End Function

End Class
