' Helpers for a mainframe-backed graphic equipment class: backup and restore parameter structures,
' file and FTP directory helpers, a telnet process wait, and alarm collection. WaitCommand opens
' one root telnet session, calls GetProcessStatus repeatedly until no running command starts with
' the given text, and disconnects in its Finally block. GetProcessStatus parses `ps` output by the
' column positions found in its header line. GetAlarms builds tab-separated alarm lines, either
' from the frame's downloaded alarm list or by downloading board text files and scanning their
' alarmed variables.
Imports MiveTro.Common
Imports MyClasses

Partial Public Class GraphicMainframe
    Inherits GraphicEquipment

    Public Delegate Sub ReadSerialNumberEventHandler(sender As GraphicMainframe)
    Public Delegate Sub ConnectingToEventHandler(sender As IGraphicEquipment, Duplex As Boolean)
    Public Delegate Sub EndingConnectionEventHandler(sender As IGraphicEquipment)

#Region "Parameters"
    ''' <summary>
    ''' The constructor takes an IWin32Window but stores it in a Form field, so the argument must
    ''' really be a Form or the assignment fails at run time; IsForFilesytemUpdate defaults to
    ''' False.
    ''' </summary>
    Public Structure BackupParam

        Public OwnerForm As Form
        Public BackupFilePath As String
        Public ShowFinalMessage As Boolean
        Public IsForFilesytemUpdate As Boolean

        Sub New(OwnerForm As IWin32Window, BackupFilePath As String, ShowFinalMessage As Boolean, Optional IsForFilesytemUpdate As Boolean = False)
            Me.OwnerForm = OwnerForm
            Me.BackupFilePath = BackupFilePath
            Me.ShowFinalMessage = ShowFinalMessage
            Me.IsForFilesytemUpdate = IsForFilesytemUpdate
        End Sub

    End Structure

    ''' <summary>
    ''' Same owner rule as BackupParam; here every flag must be passed explicitly, including whether
    ''' to reboot after the restore.
    ''' </summary>
    Public Structure RestoreParam

        Public OwnerForm As Form
        Public RestoreFilePath As String
        Public ShowFinalMessage As Boolean
        Public IsForFilesytemUpdate As Boolean
        Public DoRebootAfterRestore As Boolean

        Sub New(OwnerForm As IWin32Window, RestoreFilePath As String, ShowFinalMessage As Boolean, IsForFilesytemUpdate As Boolean, DoRebootAfterRestore As Boolean)
            Me.OwnerForm = OwnerForm
            Me.RestoreFilePath = RestoreFilePath
            Me.ShowFinalMessage = ShowFinalMessage
            Me.IsForFilesytemUpdate = IsForFilesytemUpdate
            Me.DoRebootAfterRestore = DoRebootAfterRestore
        End Sub

    End Structure

#End Region

#Region "Utilities"

    ''' <summary>
    ''' Counts files recursively: a folder holding 2 files and one subfolder with 3 files returns 5.
    ''' Any exception from GetFiles or GetDirectories propagates to the caller.
    ''' </summary>
    Private Function GetFilesCount(di As IO.DirectoryInfo) As Integer
        Dim Count As Integer
        Count += di.GetFiles.Length
        For Each direct As IO.DirectoryInfo In di.GetDirectories
            Count += GetFilesCount(direct)
        Next
        Return Count
    End Function

    ''' <summary>
    ''' Keeps only directory entries, in their original order; returns an empty array when the list
    ''' has none.
    ''' </summary>
    Private Function GetDirectoriesFromFtpList(list() As CommunicationProtocols.FtpClient.FtpListItem) As CommunicationProtocols.FtpClient.FtpListItem()
        ' create a blank list for directories
        Dim DirList(-1) As CommunicationProtocols.FtpClient.FtpListItem
        ' if a file, then ignore it
        ' if a directory, then add it
        For Each i As CommunicationProtocols.FtpClient.FtpListItem In list
            If i.Type = CommunicationProtocols.FtpClient.FtpFileSystemObjectType.Directory Then
                ' Grows the array by one slot and stores the item at the new last index, e.g.
                ' length 0 becomes 1 and the item goes to index 0.
                ReDim Preserve DirList(DirList.Length)
                DirList(DirList.Length - 1) = i
            End If
        Next

        Return DirList
    End Function

#End Region

    ''' <summary>
    ''' One parsed row of `ps` output; VSZ is kept as an integer and STAT as the trimmed state text.
    ''' </summary>
    Structure ProcessStatus
        Public PID As Integer
        Public USER As String
        Public VSZ As Integer
        Public STAT As String
        Public COMMAND As String
    End Structure

    ''' <summary>
    ''' Polls without any pause of its own, so each loop waits only for the `ps` round trip. Failure
    ''' to open the session is rethrown with a prefixed message.
    ''' </summary>
    Friend Sub WaitCommand(command As String, mfr As Mainframe, dialog As Form)
        Dim TelnetSession As Mainframe.Compatibility.TelnetSession
        Try
            TelnetSession = mfr.Mfr2Compatibility.Telnet.OpenNewSession("root", Mfr2SyremexPassword)
        Catch ex As Exception
            Throw New Exception("Error opening new session: " & ex.Message)
        End Try

        Dim flag As Boolean
        Dim dlg As dlgStatus
        Try
        Do
            flag = False
            For Each p As ProcessStatus In GetProcessStatus(TelnetSession)
                If p.COMMAND.StartsWith(command) Then flag = True
                ' The status dialog is created at most once, the first time the flash collector
                ' process shows state D or R, and the caller's dialog is hidden while it shows.
                If p.COMMAND = "[jffs_gcd]" And (p.STAT = "D" Or p.STAT = "R") AndAlso dlg Is Nothing Then
                    ' downloading update
                    If dialog IsNot Nothing Then dialog.Hide()
                    dlg = New dlgStatus
                    dlg.pct.Visible = False
                    dlg.pBar.Style = ProgressBarStyle.Marquee
                    dlg.lbl.Text = "Journaling flash file system ..."
                    dlg.lbl2.Text = "This process may take several minutes to complete."
                    ' Centres dlg over dlgUpdate: with dlgUpdate at Left 100 and Width 400 and dlg
                    ' Width 300, Left becomes 100 - (-100 / 2) = 150, so dlg spans 150 to 450
                    ' inside 100 to 500.
                    dlg.Left = (dlgUpdate.Left - ((dlg.Width - dlgUpdate.Width) / 2))
                    dlg.Top = (dlgUpdate.Top - ((dlg.Height - dlgUpdate.Height) / 2))
                    dlg.Show(Me)
                End If
            Next
        Loop Until flag = False
        Finally

        ' The caller's dialog is shown again only if it was hidden for the status dialog.
        If dlg IsNot Nothing Then
            dlg.Close()
            If dialog IsNot Nothing Then dialog.Show(Me)
        End If

        ' Disconnect errors are swallowed so they cannot hide an exception from the polling loop.
        Try
            TelnetSession.Disconnect()
        Catch ex As Exception
        End Try
        End Try
    End Sub

    ''' <summary>
    ''' Sends `ps` asynchronously and spins until the reply completes or an error message appears,
    ''' pumping messages only when running on the UI thread.
    ''' </summary>
    Private Function GetProcessStatus(TelnetSession As Mainframe.Compatibility.TelnetSession) As ProcessStatus()
        TelnetSession.WriteAsync("ps", 10000)
        Do
            If Not InvokeRequired Then Application.DoEvents()
        Loop Until TelnetSession.AsyncComplete = True OrElse TelnetSession.AsyncErrorMessage.Length
        If TelnetSession.AsyncErrorMessage.Length Then Throw New Exception(TelnetSession.AsyncErrorMessage)
        Dim lines() As String = TelnetSession.AsyncResponse.Split(vbLf)
        Dim Processes As New List(Of ProcessStatus)
        For i As Integer = 1 To lines.Length - 1
            Dim s As String = lines(i)
            If s.StartsWith("#") Then Exit For

            ' Headers differ between ps variants: USER or Uid, and STAT (4 chars wide) or State (5
            ' chars wide); COMMAND is matched ignoring case.
            Dim userIndex As Integer = lines(0).IndexOf("USER")
            If userIndex = -1 Then userIndex = lines(0).IndexOf("Uid")
            Dim statIndex As Integer = lines(0).IndexOf("STAT")
            Dim statIndexLength As Integer = 4
            If statIndex = -1 Then
                statIndex = lines(0).IndexOf("State")
                statIndexLength = 5
            End If
            Dim commandIndex As Integer = lines(0).IndexOf("command", StringComparison.CurrentCultureIgnoreCase)
            Dim p As New ProcessStatus
            ' PID comes from the first five characters of the row, so the row must start with a
            ' right-aligned PID in that width.
            p.PID = s.Substring(0, 5).Trim
            Dim ss As String = ""
            Dim j As Integer = userIndex
            ' USER is read from the header's user column up to the next space, then spaces are
            ' skipped and the following token is taken as VSZ; e.g. "root    1234" gives USER root
            ' and VSZ 1234, whatever the VSZ header position. Rows must be aligned to the header
            ' or Substring runs past the end.
            Do While s.Substring(j, 1) <> " "
                ss &= s.Substring(j, 1)
                j += 1
            Loop
            p.USER = ss
            Do While s.Substring(j, 1) = " "
                j += 1
            Loop
            ss = ""
            Do While s.Substring(j, 1) <> " "
                ss &= s.Substring(j, 1)
                j += 1
            Loop
            p.VSZ = CInt(ss)
            p.STAT = s.Substring(statIndex, statIndexLength).Trim
            p.COMMAND = s.Substring(commandIndex).Trim
            Processes.Add(p)
        Next

        Return Processes.ToArray
    End Function

    ''' <summary>
    ''' Each line has the form location, board name, variable, value, with '!' stripped from the
    ''' value ends: "!!Fail!!" becomes "Fail". Every early return gives an empty array, since lines
    ''' are added only after all downloads.
    ''' </summary>
    Private Function GetAlarms(IsForEmailAlert As Boolean) As String()
        Dim alarms As New List(Of String)
        If AssociatedFrame.IsAlarmListFeaturePresent Then
            Try
                AssociatedFrame.DownloadAlarmList()
            Catch ex As Exception
                ' On this path a download failure is always reported, whatever IsForEmailAlert is.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                Return alarms.ToArray
            End Try
            ' The boards named in the list are read once, so their names show.
            For Each l As Mainframe.Board.BoardLocation In AssociatedFrame.AlarmList.Select(Function(a) a.Location).Distinct
                If AssociatedFrame.GetBoard(l).BoardName Is Nothing Then
                    Try
                        AssociatedFrame.GetBoard(l).DownloadTextFile()
                    Catch ex As Exception
                    End Try
                End If
            Next
            For Each alarm As Mainframe.AlarmItem In AssociatedFrame.AlarmList
                If alarm.Location = Mainframe.Board.BoardLocation.card_Main Then
                    alarms.Add("Main" & vbTab & AssociatedFrame.MainBoard.BoardName & vbTab & alarm.VarName & vbTab & alarm.AlarmValue.Trim("!"c).Trim)
                ElseIf alarm.Location = Mainframe.Board.BoardLocation.HpPsu Then
                    If AssociatedFrame.LpPSU.BoardName Is Nothing Then
                        alarms.Add("PSU" & vbTab & AssociatedFrame.HpPSU.BoardName & vbTab & alarm.VarName & vbTab & alarm.AlarmValue.Trim("!"c).Trim)
                    Else
                        alarms.Add("HP PSU" & vbTab & AssociatedFrame.HpPSU.BoardName & vbTab & alarm.VarName & vbTab & alarm.AlarmValue.Trim("!"c).Trim)
                    End If
                ElseIf alarm.Location = Mainframe.Board.BoardLocation.LpPsu Then
                    If AssociatedFrame.HpPSU.BoardName Is Nothing Then
                        alarms.Add("PSU" & vbTab & AssociatedFrame.LpPSU.BoardName & vbTab & alarm.VarName & vbTab & alarm.AlarmValue.Trim("!"c).Trim)
                    Else
                        alarms.Add("LP PSU" & vbTab & AssociatedFrame.LpPSU.BoardName & vbTab & alarm.VarName & vbTab & alarm.AlarmValue.Trim("!"c).Trim)
                    End If
                Else
                    ' For a slot whose value is "Empty" the variable column is left blank.
                    alarms.Add("Slot " & CInt(alarm.Location) & vbTab & AssociatedFrame.Slots.Board(CByte(alarm.Location)).BoardName & vbTab & IIf(alarm.AlarmValue <> "Empty", alarm.VarName, "") & vbTab & alarm.AlarmValue.Trim("!"c).Trim)
                End If
            Next
        Else
            ' The main board file is skipped when a child manager exists with SelectedBoard of -1;
            ' download errors here are shown only for email alerts.
            If _ChildManager Is Nothing OrElse _ChildManager.SelectedBoard <> -1 Then
                Try
                    AssociatedFrame.MainBoard.DownloadTextFile()
                Catch ex As Exception
                    If IsForEmailAlert Then MsgBox("Collecting alarms (ekmfr.txt): " & ex.Message, MsgBoxStyle.Exclamation)
                    Return alarms.ToArray
                End Try
            End If
            Dim files() As String
            Try
                files = AssociatedFrame.ListRamConfigFiles()
            Catch ex As Exception
                If IsForEmailAlert Then MsgBox("Collecting alarms (list): " & ex.Message, MsgBoxStyle.Exclamation)
                Return alarms.ToArray
            End Try
            For Each file As String In files
                If file.StartsWith("slot") Then
                    ' The slot number is the single character after "slot", e.g. "slot3.txt" gives
                    ' 3; the selected board's slot is not downloaded again.
                    Dim slot As Integer = CInt(file.Substring(4, 1))
                    If _ChildManager Is Nothing OrElse slot <> _ChildManager.SelectedBoard Then
                        Try
                            AssociatedFrame.Slots.Board(CByte(slot)).DownloadTextFile()
                        Catch ex As Exception
                            If IsForEmailAlert Then MsgBox("Collecting alarms (slot" & slot & ".txt): " & ex.Message, MsgBoxStyle.Exclamation)
                            Return alarms.ToArray
                        End Try
                    End If
                End If
            Next
            ' Tab-separated fields as above: location, board, variable, value.
            For Each variable As Mainframe.Board.MenuVariable In AssociatedFrame.MainBoard.Variables
                If variable.IsAlarmed Then
                    alarms.Add("Main" & vbTab & AssociatedFrame.MainBoard.BoardName & vbTab & variable.Name & vbTab & variable.CurrentValue.Trim("!"c).Trim)
                End If
            Next
            For Each slotBoard As Mainframe.Board In AssociatedFrame.Slots
                If slotBoard IsNot Nothing AndAlso slotBoard.BoardName IsNot Nothing Then
                    For Each variable As Mainframe.Board.MenuVariable In slotBoard.Variables
                        If variable.IsAlarmed Then
                            alarms.Add("Slot " & CInt(slotBoard.Location) & vbTab & slotBoard.BoardName & vbTab & variable.Name & vbTab & variable.CurrentValue.Trim("!"c).Trim)
                        End If
                    Next
                End If
            Next
        End If
        Return alarms.ToArray
    End Function

End Class
