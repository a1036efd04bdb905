' Flashes a firmware file onto one slot board by uploading it to the frame's /tmp, checking it
' with md5sum over Telnet, writing it with spiflash and then deleting it. Files too large for an
' MFR/1 frame are cut into fixed-size parts, and each part goes through the whole upload, verify,
' flash and remove cycle at its own flash offset. Progress goes to the dialog's terminal pane, its
' progress bar and the log file, which is rewritten with the terminal text after each step.
' Application.DoEvents is called throughout so the dialog keeps repainting during the blocking
' polling loops.
Imports System.IO
Imports System.IO.Ports
Imports System.Net.NetworkInformation
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports System.Threading.Thread
Imports Syremex_Chart
Imports MyClasses
Imports MyClasses.CommunicationProtocols
Imports MyClasses.MultiLanguage
Imports MyControls

Partial Public Class frmMain
    Inherits Form

#Region "Device Update"

    ''' <summary>
    ''' Performs the update of a single slot board device
    ''' </summary>
    ''' <param name="Device">Device to update</param>
    ''' <param name="slot">Slot of target board</param>
    ''' <param name="boardName">Board Name: "EK-CCA", "EK-CVA", etc.</param>
    ''' <param name="dlgUpdate">Reference of update window</param>
    ''' <param name="LogFile">Reference to log file</param>
    ''' <returns>True on success; False on error</returns>
    Private Function UpdateDevice(Device As UpdatePackage.Device, slot As Byte, boardName As String,
                                  dlgUpdate As dlgUpdate, LogFile As String) As Boolean
        ' The "EK-" prefix is added only when it is missing, so "CCA" and "EK-CCA" both end up as
        ' "EK-CCA".
        If Not boardName.StartsWith("EK-") Then boardName = "EK-" & boardName
        Dim attempt As Integer,
            telnetLine As String

        ' Reset the dialog to show an upload in progress: status text, upload icon and an empty
        ' progress bar.
        SetText(dlgUpdate.lbl2, "Updating " & Device.DeviceName)
        SetImage(dlgUpdate.pct, My.Resources.upload)
        SetProgressBarValue(dlgUpdate.pBar, 0)
        SetVisible(dlgUpdate.pct, True)
        Application.DoEvents()


        ' One MD5 provider is reused to hash every part, and each hash is compared with the
        ' frame's md5sum output.
        Dim md5 As New System.Security.Cryptography.MD5CryptoServiceProvider
        Dim localPath As String = Device.ContainerFolder + Device.FileName
        ' Every part is uploaded to this same remote path, and the file is removed after each
        ' flash, before the next part is uploaded.
        Dim remotePath As String = "/tmp/" & Device.FileName

        ' The whole file is read into memory. Parts are made only when it exceeds 1835008 bytes
        ' (1.75 MB) on an MFR/1 frame.
        Dim bytes As Byte() = File.ReadAllBytes(localPath)
        Dim splitBytes As New List(Of Byte())()

        'If file is bigger than 1.75MB and the board is mfr/1, then proceed to a "split"
        If bytes.Length > 1835008 AndAlso
            UpdatingFrame.AssociatedFrame.IsMfr1 Then
            ' Number of parts, rounded up. For a 4000000-byte file this gives 3 parts of 1835008,
            ' 1835008 and 329984 bytes.
            Dim MFR1samples As Integer = Math.Ceiling(bytes.Length / CDbl(1835008))
            For index As Integer = 0 To MFR1samples - 1
                ' Every part except the last is full size, and the last part takes whatever
                ' remains.
                If index < MFR1samples - 1 Then
                    Dim chunk(1835008 - 1) As Byte
                    Array.Copy(bytes, chunk.Length * index, chunk, 0, chunk.Length)
                    splitBytes.Add(chunk)
                Else
                    Dim chunk(bytes.Length - 1835008 * index - 1) As Byte
                    Array.Copy(bytes, 1835008 * index, chunk, 0, chunk.Length)
                    splitBytes.Add(chunk)
                End If
            Next
        Else
            'simply store the total bytes
            splitBytes.Add(bytes)
        End If

        '-----------------------------------------------
        ' Let's try updating
        '-----------------------------------------------

        'Initialize retry counter
        attempt = 0

        'Loop through every split item
        For split As Integer = 0 To splitBytes.Count - 1

            'Compute current bytes
            Dim MD5Value As String = BitConverter.ToString(md5.ComputeHash(splitBytes(split))).Replace("-", "").ToLower

            'Compute device name
            Dim deviceName As String
            ' Display name only. A single file keeps its name, while parts get a 1-based suffix,
            ' so "FW A.bin" part 2 shows as "FW-A.bin_part2".
            If splitBytes.Count = 1 Then
                deviceName = Device.FileName.Replace(" ", "-")
            Else
                deviceName = Device.FileName.Replace(" ", "-") & "_part" & split + 1
            End If

            'Free memory on the frame
            AddLineToTerminal(dlgUpdate.TerminalPane1, "Checking free memory ... ")
            Application.DoEvents()

            Dim freememory As Integer
            Try
                ' Free RAM is queried again for each part, because each part must fit in the
                ' frame's RAM before upload. A failed query aborts the update, re-enables the
                ' close button and closes the dialog.
                freememory = UpdatingFrame.GetUsableRam()
            Catch ex As Exception
                MsgBox("Error checking for free memory.", vbExclamation, UpdatingFrame.GraphProperties.Label)
                CloseButton.Enable(Me)
                CloseForm(dlgUpdate)
                Return False
            End Try
            ' The part is compared with usable RAM as raw byte counts. If it is larger, the update
            ' is aborted the same way as a failed query.
            If splitBytes(split).Length > freememory Then
                MsgBox("Free memory lacking on frame.", vbExclamation, UpdatingFrame.GraphProperties.Label)
                CloseButton.Enable(Me)
                CloseForm(dlgUpdate)
                Return False
            End If

            ' Append "done" to the "Checking free memory ... " line and start a new line.
            SetLastLineOnTerminal(dlgUpdate.TerminalPane1, dlgUpdate.TerminalPane1.LastLine & "done")
            AddLineToTerminal(dlgUpdate.TerminalPane1, "")

            'Initialize retry counter
            attempt = 0

            'Let's try uploading
            Do

                AddLineToTerminal(dlgUpdate.TerminalPane1, "Uploading " & deviceName)
                Application.DoEvents()
                ' WriteAllText replaces the log with the whole terminal text. Failure paths
                ' instead append only the error message after it.
                IO.File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)

                'Let's try uploading
                Do
                    ' The upload runs asynchronously. The loop below polls its percentage every
                    ' 100 ms until it reaches 100 or an exception is recorded.
                    Call UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UploadStreamAsync(splitBytes(split), remotePath)
                    Do
                        SetLastLineOnTerminal(dlgUpdate.TerminalPane1, "Uploading " & deviceName & " (" &
                                              UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ProgressPercentage & "%)")
                        ' Upload progress uses 0.18 of a point per percent, shared among the parts,
                        ' on top of 20 per finished part. The first of 2 parts at 50% gives 0 + 4.5 = 4.5.
                        SetProgressBarValue(dlgUpdate.pBar, (((split) / splitBytes.Count) * 20) +
                                            (UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ProgressPercentage * 0.18 / splitBytes.Count))
                        Wait(100)
                    Loop Until UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ProgressPercentage = 100 OrElse
                        UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException IsNot Nothing

                    ' A clean upload leaves this inner retry loop straight away.
                    If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException Is Nothing Then
                        Exit Do
                    End If

                    attempt += 1
                    If attempt > 1 Then
                        If CMessageBox.Show("Error uploading " & deviceName & " file: " & UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException.Message,
                                            UpdatingFrame.GraphProperties.Label, vbRetryCancel, MessageBoxIcon.Warning) = vbRetry Then Continue Do
                        CloseForm(dlgUpdate)
                        File.AppendAllText(LogFile, UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException.Message)
                        Return False
                    End If

                    Exit Do
                Loop

                ' A failed upload, whether silent or retried by the user, restarts the outer loop
                ' and uploads the part again from the beginning.
                If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException IsNot Nothing Then
                    SetLastLineOnTerminal(dlgUpdate.TerminalPane1, "Uploading " & deviceName & ": error. Retry now.")
                    AddLineToTerminal(dlgUpdate.TerminalPane1, "")
                    Continue Do
                End If

                SetLastLineOnTerminal(dlgUpdate.TerminalPane1, "Uploading " & deviceName & " (" &
                                      UpdatingFrame.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ProgressPercentage & "%)")
                AddLineToTerminal(dlgUpdate.TerminalPane1, "")
                Application.DoEvents()
                IO.File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)

                'We are now requesting the MD5SUM
                attempt = 0
                ' Ask the frame for the uploaded file's md5sum. In each failure branch below, the
                ' first attempt is retried without asking, and later attempts ask Retry or Cancel.
                Do
                    attempt += 1
                    ' Fire-and-poll: the hot response is echoed live until the command completes
                    ' or reports an error.
                    UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("md5sum " & remotePath, 15000)
                    Do
                        Application.DoEvents()
                        ' The "# " prompt is removed so that it is not echoed into the terminal
                        ' pane.
                        telnetLine = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncHotResponse.Replace("# ", "")
                        For Each c As Char In telnetLine
                            AddCharToTerminal(dlgUpdate.TerminalPane1, c)
                        Next


                    Loop Until UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete OrElse
                    (UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0)

                    'Update on logFile
                    IO.File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)

                    ' Failures are checked in this order: Telnet error, empty response, then a
                    ' response too short to hold a 32-character digest.
                    If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                        If attempt <= 1 Then Continue Do
                        If CMessageBox.Show("Error requesting md5sum of " & deviceName & " file: " & UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage,
                                            UpdatingFrame.GraphProperties.Label, vbRetryCancel, MessageBoxIcon.Warning) = vbRetry Then Continue Do
                        'Close loading frame
                        CloseForm(dlgUpdate)
                        File.AppendAllText(LogFile, UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage)
                        Return False
                    ElseIf UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length < 1 Then
                        If attempt <= 1 Then Continue Do
                        If CMessageBox.Show("Error while requesting md5sum of " & deviceName & " file: no response.",
                                            UpdatingFrame.GraphProperties.Label, vbRetryCancel, MessageBoxIcon.Warning) = vbRetry Then Continue Do
                        'Close loading frame
                        CloseForm(dlgUpdate)
                        Return False
                    ElseIf UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length < 32 Then
                        If attempt <= 1 OrElse CMessageBox.Show("Error requesting md5sum of " & deviceName & " file: wrong response.",
                                            UpdatingFrame.GraphProperties.Label, vbRetryCancel, MessageBoxIcon.Warning) = vbRetry Then Continue Do
                        'Close loading frame
                        CloseForm(dlgUpdate)
                        Return False
                    End If

                    Exit Do

                Loop

                'Compare to effective file's MD5SUM
                Dim MD5SUM As String = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Substring(0, 32)
                ' md5sum output starts with the 32-character hex digest, which is compared with
                ' the local lowercase hex hash. A match leaves the upload loop, and Retry on a
                ' mismatch uploads the part again.
                If MD5SUM = MD5Value Then Exit Do
                ' The dialog is closed only when the user cancels.
                If CMessageBox.Show("Error uploading " & deviceName & " file: MD5SUM mismatch." & vbNewLine & MD5SUM,
                                    UpdatingFrame.GraphProperties.Label, vbRetryCancel, MessageBoxIcon.Warning) <> vbRetry Then
                    CloseForm(dlgUpdate)
                    IO.File.AppendAllText(LogFile, "no match.")
                    Return False
                End If

            Loop

            ' Each verified part moves the bar to its share of 20 points: with 2 parts, the first
            ' finished part gives 10.
            SetProgressBarValue(dlgUpdate.pBar, ((split + 1) / splitBytes.Count) * 20)
            Application.DoEvents()
            IO.File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)

            '-----------------------------------------------
            ' Performing SPI update now
            '-----------------------------------------------

            'Compute offset (in byte) of the current portion of the file
            Dim pflashOffset As Integer = 0
            ' Each part is written at its byte position in the whole file: part index 1 starts at
            ' 1835008 (0x1C0000) and part index 2 at 3670016 (0x380000).
            If split > 0 Then pflashOffset = split * 1835008

            'Compose SPI command
            'spiflash -o 0xF0D755 -i -w /tmp/OPT-RF-DOWN_125.FW /dev/qspi_slot7_3
            Dim spiCmd As String
            attempt = 0
            Dim spiCommandTimeout As TimeSpan
            Dim result As String
            'Let's try executing the SPI command
            Do
                attempt += 1
                ' The flash timeout depends on part size and frame: below 1414608 bytes it is 24 s
                ' on EK-MFR/1 and 8 s otherwise. Larger parts get 4 min 15 s and 4 min
                ' respectively.
                If splitBytes(split).Length < 1414608 Then
                    If UpdatingFrame.AssociatedFrame.MainBoard.BoardName = "EK-MFR/1" Then
                        spiCommandTimeout = New TimeSpan(0, 0, 24)
                    Else
                        spiCommandTimeout = New TimeSpan(0, 0, 8)
                    End If
                Else
                    If UpdatingFrame.AssociatedFrame.MainBoard.BoardName = "EK-MFR/1" Then
                        spiCommandTimeout = New TimeSpan(0, 4, 15)
                    Else
                        spiCommandTimeout = TimeSpan.FromMinutes(4)
                    End If
                End If
                Dim spiStartTime As Date = Now

                spiCmd = "spiflash"
                If pflashOffset > 0 Then spiCmd &= " -o 0x" & Hex(pflashOffset)
                If Device.Invert Then spiCmd &= " -i"
                spiCmd &= " -w " & remotePath & " /dev/qspi_slot" & slot & "_" & Device.Flash
                AddLineToTerminal(dlgUpdate.TerminalPane1, spiCmd)
                AddLineToTerminal(dlgUpdate.TerminalPane1, "")
                Application.DoEvents()
                IO.File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)
                Try
                    ' Write returns the command's first output at once. The remaining output is
                    ' read by the polling loop below.
                    result = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Write(spiCmd, 0)
                Catch ex As Exception
                    ' An exception on the first attempt is retried without asking. Later
                    ' exceptions ask Retry or Cancel, and Cancel logs the message and fails.
                    If attempt > 1 Then
                        If CMessageBox.Show(ex.Message, UpdatingFrame.GraphProperties.Label, vbRetryCancel, MessageBoxIcon.Warning) = vbRetry Then
                            Continue Do
                        End If
                        CloseForm(dlgUpdate)
                        File.AppendAllText(LogFile, ex.Message)
                        Return False
                    Else
                        Continue Do
                    End If
                End Try

                Exit Do
            Loop

            For Each c As Char In result
                AddCharToTerminal(dlgUpdate.TerminalPane1, c)
            Next
            Application.DoEvents()
            IO.File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)

            'Waiting for current command completion: complete once the "# " prompt has been received,
            'or fails once an error is reported
            Dim allResponses As String = result
            Dim percentValue As Integer
            Dim spiWaitStart As Date = Now
            ' Collect all output until the "# " prompt ends it, an error keyword in any of three
            ' casings appears, or the timeout passes. The timeout is measured from when the first
            ' output has been echoed.
            Do
                Application.DoEvents()
                If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AvailableBytes Then
                    result = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Read()

                    For Each c As Char In result
                        AddCharToTerminal(dlgUpdate.TerminalPane1, c)
                        'Once we receive a percentage response
                        If dlgUpdate.TerminalPane1.LastLine.EndsWith("%") Then
                            ' A line ending in "%" is taken as flash progress. A line that does
                            ' not parse leaves percentValue at 0, so the bar is not changed.
                            Integer.TryParse(dlgUpdate.TerminalPane1.LastLine.TrimEnd("%"), percentValue)
                            ' The bar is updated only when the percentage is above the current bar
                            ' value and the bar is below 100, so it never moves backward during a
                            ' flash.
                            If dlgUpdate.pBar.Value < 100 AndAlso percentValue > dlgUpdate.pBar.Value Then
                                SetProgressBarValue(dlgUpdate.pBar, (((split + 1) / splitBytes.Count) * (20 + percentValue * 0.7)))
                                Application.DoEvents()
                            End If
                        End If
                    Next

                    allResponses &= result
                End If


            Loop Until allResponses.EndsWith("# ") Or allResponses.Contains("ERROR") Or allResponses.Contains("Error") Or allResponses.Contains("error") Or (Now - spiWaitStart) > spiCommandTimeout
            IO.File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)

            ' An error keyword counts as failure even if the prompt also arrived. Only after that
            ' are "SPI flash not found" and a missing prompt (reported as a timeout) checked.
            If allResponses.Contains("ERROR") Or allResponses.Contains("Error") Or allResponses.Contains("error") Then
                Dim s(1) As String
                Dim i As Integer = 0, startIndex As Integer
                If allResponses.Contains("ERROR") Then
                    startIndex = allResponses.IndexOf("ERROR")
                ElseIf allResponses.Contains("Error") Then
                    startIndex = allResponses.IndexOf("Error")
                Else
                    startIndex = allResponses.IndexOf("error")
                End If
                CloseButton.Enable(Me)
                CloseForm(dlgUpdate)
                ' The message is cut from 7 characters after the keyword up to the next line feed.
                ' For "ERROR: bad crc" followed by LF at index 14, it shows "bad crc". If no line
                ' feed follows, no message box appears but the update still fails.
                For i = startIndex To allResponses.Length - 1
                    If allResponses.Substring(i, 1) = Chr(&HA) Then
                        CMessageBox.Show("Error updating device of slot " & slot & ": " & allResponses.Substring(Math.Min(startIndex + 7, i), i - Math.Min(startIndex + 7, i)),
                                         UpdatingFrame.GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit For
                    End If
                Next
                Return False
            ElseIf allResponses.Contains("SPI flash not found") Then
                CloseForm(dlgUpdate)
                CMessageBox.Show("Error updating device of slot " & slot & ": SPI flash not found", UpdatingFrame.GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            ElseIf Not allResponses.EndsWith("# ") Then
                CloseForm(dlgUpdate)
                CMessageBox.Show("Error updating device of slot " & slot & ": timeout", UpdatingFrame.GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If
            AddLineToTerminal(dlgUpdate.TerminalPane1, "")
            Application.DoEvents()


            '-----------------------------------------------
            ' Remove file from RAM
            '-----------------------------------------------
            Do
                ' Delete the uploaded part from the frame's /tmp so RAM is free for the next part.
                ' A Telnet error offers Retry, and Cancel fails the update.
                UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("rm " & remotePath, 5000)
                Do
                    Application.DoEvents()
                    telnetLine = UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncHotResponse.Replace("# ", "")
                    For Each c As Char In telnetLine
                        AddCharToTerminal(dlgUpdate.TerminalPane1, c)
                    Next
                Loop Until UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete OrElse
                    (UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0)
                IO.File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)

                If UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                    If CMessageBox.Show("Error removing " & deviceName & " file from RAM: " & UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage,
                                        UpdatingFrame.GraphProperties.Label, vbRetryCancel, MessageBoxIcon.Warning) = vbRetry Then Continue Do
                    'Close loading frame
                    CloseForm(dlgUpdate)
                    File.AppendAllText(LogFile, UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage)
                    Return False
                End If

                Exit Do

            Loop
            AddLineToTerminal(dlgUpdate.TerminalPane1, "")
            IO.File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)

            ' Short pause between parts before the next free-memory check.
            Wait(100)

        Next

        '-----------------------------------------------
        ' End FW update
        '-----------------------------------------------

        SetVisible(dlgUpdate.pct, False)
        ' After every part has been flashed, the upload icon is hidden and the method reports
        ' success after a short pause.
        Wait(300)
        Return True
    End Function

#End Region

End Class
