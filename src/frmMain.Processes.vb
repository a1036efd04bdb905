' Drives a remote device over telnet while an update dialog shows progress. The code stops the
' menu process, waits for a named command to exit, and parses "ps" output. Each remote command is
' started with WriteAsync and then polled in a loop that pumps Windows messages with DoEvents, so
' the form keeps repainting. The loop ends when the session reports completion or a non-empty
' error message. GetProcessStatus turns the ps text into ProcessStatus records, and
' WaitCommandOnUpdate checks them about once a second.
Imports System.Net.Sockets
Imports Telnet
Imports CompiledPackageDownloader.CPDownloader
Imports PreloadSdkExpress
Imports System.IO
Imports ICSharpCode.SharpZipLib.Zip
Imports MyClasses.MetaFiles
Imports MySocket
Imports System.ServiceModel
Imports MyControls
Imports MyClasses
Imports Renci.SshNet
Imports System.Management
Imports ICSharpCode.SharpZipLib.Core
Imports EMP9Dll

Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Returns False only when the session reports an error; in that case it first re-enables this
	''' form and closes dlgUpdate. Any other outcome returns True.
	''' </summary>
	Private Function KillMenu(ByVal sender As GraphicMainframe) As Boolean
		sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("ks", 1000 * 15)
		Do
			System.Windows.Forms.Application.DoEvents()
			If sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length > 0 Then
				' Each "# " pair is stripped before the text is echoed character by character into
				' the update terminal.
				Dim response As String = sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncHotResponse
				response = response.Replace("# ", "")
				For Each ch As Char In response
					AddCharToTerminal(dlgUpdate.TerminalPane1, ch)
				Next
			End If
		Loop Until sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete OrElse sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0
		If sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
			Me.Enabled = True
			dlgUpdate.Close()
			Me.Activate()
			CMessageBox.Show("Error killing menu2: " & sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, sender.GraphProperties.Label)
			Return False
		End If

		' The fallback runs only when the reply contains "not found". Any other successful reply
		' skips the progress steps and returns True further down.
		If sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length > 0 AndAlso sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Contains("not found") Then
			sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("killall menu2", 1000 * 5)
			Do
				System.Windows.Forms.Application.DoEvents()
				If sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length > 0 Then
					Dim response As String = sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncHotResponse
					response = response.Replace("# ", "")
					For Each ch As Char In response
						AddCharToTerminal(dlgUpdate.TerminalPane1, ch)
					Next
				End If
			Loop Until sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete OrElse sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0
			If sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
				Me.Enabled = True
				dlgUpdate.Close()
				Me.Activate()
				MsgBox("Error killing menu2: " & sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, MsgBoxStyle.Exclamation, sender.GraphProperties.Label)
				Return False
			Else
				dlgUpdate.pBar.Value = 40
				Wait(1000)
				dlgUpdate.pBar.Value = 60

				Wait(1000)

				' "wdoff" is sent twice, one second apart, with the synchronous Write. Its text is
				' added to the pane by hand because this path echoes nothing on its own.
				sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Write("wdoff", 1000 * 5)
				dlgUpdate.TerminalPane1.AddLine("wdoff")
				dlgUpdate.pBar.Value = 80
				Wait(1000)
				sender.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Write("wdoff", 1000 * 5)
				dlgUpdate.TerminalPane1.AddLine("wdoff")
				dlgUpdate.pBar.Value = 100
				AddLineToTerminal(dlgUpdate.TerminalPane1, "")
				Wait(1000)
				Return True
			End If
		End If
		AddLineToTerminal(dlgUpdate.TerminalPane1, "")
		Return True
	End Function


	''' <summary>
	''' Opens a separate session instead of using the primary one. It keeps polling while any
	''' process whose COMMAND starts with the given command is listed, or while "[jffs_gcd]" is in
	''' state D or R. The session is always disconnected at the end, and disconnect errors are
	''' ignored.
	''' </summary>
	Private Sub WaitCommandOnUpdate(ByVal command As String, ByVal mfr As MyClasses.Mainframe, ByVal dlgUpdate As dlgUpdate)
		Dim Session As MyClasses.Mainframe.Compatibility.TelnetSession
		Try
			Session = mfr.Mfr2Compatibility.Telnet.OpenNewSession(Common.SyremexUsername, Common.Mfr2SyremexPassword)
		Catch ex As Exception
			Throw New Exception("Error opening new session: " & ex.Message)
		End Try
		Dim foundProcess As Boolean
		Dim foundStopState As Boolean
		Dim Form As dlgStatus
		Try
		Do
			' Both flags are reset on each pass, so the loop ends only after a full listing shows
			' neither condition.
			foundProcess = False
			foundStopState = False
			For Each PS In GetProcessStatus(Session)
				If PS.COMMAND.StartsWith(command) Then
					foundProcess = True
				End If

				If PS.COMMAND = "[jffs_gcd]" And (PS.STAT = "D" Or PS.STAT = "R") Then
					foundStopState = True

					' The status dialog is created only on the first sighting, and dlgUpdate is
					' hidden while it is shown.
					If Form Is Nothing Then
						AddLineToTerminal(dlgUpdate.TerminalPane1, "Journaling flash file system")
						AddLineToTerminal(dlgUpdate.TerminalPane1, "")
						HideForm(dlgUpdate)
						Form = New dlgStatus
						Form.pct.Visible = False
						Form.pBar.Style = ProgressBarStyle.Marquee
						Form.lbl.Text = "Journaling flash file system ..."
						Form.lbl2.Text = "This process may take several minutes to complete."
						' Centres the status dialog over dlgUpdate. For example, with dlgUpdate
						' 400 wide at Left 100 and the status dialog 300 wide, the result is 100 -
						' (300 - 400) / 2 = 150.
						Form.Left = dlgUpdate.Left - (Form.Width - dlgUpdate.Width) / 2
						Form.Top = dlgUpdate.Top - (Form.Height - dlgUpdate.Height) / 2
						ShowModal(Form, Me)
					End If
				End If
			Next
			Wait(1000)
		Loop While foundProcess Or foundStopState
		Finally
		' dlgUpdate is shown again only if the status dialog replaced it.
		If Form IsNot Nothing Then
			CloseForm(Form)
			ShowModal(dlgUpdate, Me)
		End If
		Try
			Session.Disconnect()
		Catch ex As Exception

		End Try
		End Try
	End Sub

	Private Function GetProcessStatus(ByVal TelnetSession As MyClasses.Mainframe.Compatibility.TelnetSession) As GraphicMainframe.ProcessStatus()
		TelnetSession.WriteAsync("ps", 1000 * 10)
		Do
			System.Windows.Forms.Application.DoEvents()
		Loop Until TelnetSession.AsyncComplete OrElse TelnetSession.AsyncErrorMessage.Length
		If TelnetSession.AsyncErrorMessage.Length Then Throw New Exception(TelnetSession.AsyncErrorMessage)
		' The text is split on line feeds only. The header is lines(0), and parsing stops at the
		' first line starting with "#".
		Dim lines() As String = TelnetSession.AsyncResponse.Split(Chr(10))
		Dim PSList As New List(Of GraphicMainframe.ProcessStatus)
		For i As Integer = 1 To lines.Length - 1
			Dim line As String = lines(i)
			If line.StartsWith("#") Then Exit For
			' Column positions come from header names: USER or Uid, and STAT (4 wide) or State (5
			' wide).
			Dim USER_Index As Integer = lines(0).IndexOf("USER")
			Dim USER_Column As Integer
			If USER_Index <> -1 Then
				USER_Column = USER_Index
			Else
				USER_Column = lines(0).IndexOf("Uid")
			End If

			Dim STATE_Index As Integer = lines(0).IndexOf("STAT")
			Dim STAT_Column, STAT_Length As Integer
			If STATE_Index <> -1 Then
				STAT_Column = STATE_Index
				STAT_Length = 4
			Else
				STAT_Column = lines(0).IndexOf("State")
				STAT_Length = 5
			End If
			Dim CMD_Column As Integer = lines(0).IndexOf("command", StringComparison.CurrentCultureIgnoreCase)

			Dim PS As New GraphicMainframe.ProcessStatus
			' The PID is read from the first five characters. For example, "  123 root" gives "
			' 123", which becomes 123.
			PS.PID = CInt(line.Substring(0, 5).Trim)
			Dim tmpStr As String = ""
			' Reads USER from its column up to the next space, skips the following spaces, then
			' reads the next token as VSZ.
			Do Until line.Substring(USER_Column, 1) = " "
				tmpStr &= line.Substring(USER_Column, 1)
				USER_Column += 1
			Loop
			PS.USER = tmpStr
			Do Until line.Substring(USER_Column, 1) <> " "
				USER_Column += 1
			Loop
			Dim VSZ_String As String = ""
			Do Until line.Substring(USER_Column, 1) = " "
				VSZ_String &= line.Substring(USER_Column, 1)
				USER_Column += 1
			Loop
			PS.VSZ = CInt(VSZ_String)
			PS.STAT = line.Substring(STAT_Column, STAT_Length).Trim
			' Trim also removes any carriage return left at the end of the line by the line-feed
			' split.
			PS.COMMAND = line.Substring(CMD_Column).Trim
			PSList.Add(PS)
		Next
		Return PSList.ToArray
	End Function
End Class
