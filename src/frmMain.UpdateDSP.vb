' Builds a firmware image for a board's SPI flash from a local file, stamps and pads it, and sends
' it to the frame over the frame's FTP session. It then drives the frame's shell over Telnet to
' check, write, read back and verify the image. The MD5 of the stamped buffer is the reference for
' both the uploaded file and the read-back copy. Progress goes to the update dialog: terminal
' text, a log file rewritten from that text, and a bar split into 0–9% upload, 10–20% write,
' 20–30% read-back and 30–90% reset wait. Control moves by labels: most failures retry once
' silently, then ask the user; a failed verification falls into Restore, which flashes an all-zero
' image.
Imports MiveTro.Enumerations.BackColor
Imports MiveTro.Enumerations.ToolStripProgressBarColor
Imports MiveTro.My.Resources
Imports EwmTools.Coding.uHex
Imports LogViewer
Imports Microsoft.Win32
Imports MyClasses.CommunicationProtocols.Telnet
Imports MyClasses.CommunicationProtocols.Telnet.MessageArrivedEventArgs
Imports MyClasses.CommunicationProtocols.FtpClient
Imports MyClasses.CommunicationProtocols.FtpClient.FtpClient.FtpCommand
Imports Renci.SshNet
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Threading.Thread
Imports UpdateDownloader.FtpDownloader
Imports UpdateDownloader.HttpDownloader
Imports MyClasses.CommunicationProtocols.Snmp
Imports MyClasses.CommunicationProtocols.Snmp.BerCoding
Imports MyClasses.CommunicationProtocols.Snmp.Enums
Imports MyClasses.CommonTypes.Enumerations
Imports MyClasses.CommunicationProtocols.Telnet.SessionBase.LogUpdateEventArgs
Imports MyClasses.Encoder
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports MyClasses.CommonTypes.Enumerations.Protocol
Imports System.Math
Imports MyClasses.CommunicationProtocols.HttpClient
Imports MyClasses.CompiledPackageDownloading
Imports System.Threading
Imports System.Globalization.CultureInfo
Imports MyControls


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Firmware file decoding"
#Region "Update"
    ''' <summary>
    ''' Update DSP
    '''  - Upload new revision of DSP to frame/s. Performs MD5 check on uploaded file and checks if there is enough memory.
    '''  - Modifies DSP version stored in frame/s.
    ''' </summary>
    Private Function UpdateDSP(ByVal mfr As GraphicMainframe, ByVal DSP As UpdatePackage.DSP, ByVal slot As Byte, _
                                ByVal boardName As String, ByVal dlgUpdate As dlgUpdate, ByVal LogFile As String) As Boolean
        If Not boardName.StartsWith("EK-") Then boardName = "EK-" & boardName
        SetText(dlgUpdate.lbl2, "Updating DSP")
        SetImage(dlgUpdate.pct, My.Resources.upload)
        SetVisible(dlgUpdate.pct, True)
        SetProgressBarValue(dlgUpdate.pBar, 0) ' 0%
        ' DoEvents is called in every wait loop so the dialog keeps repainting while this method
        ' polls the sessions.
        Application.DoEvents()

        'Firts generate DSP version signature to compare with returned signature (AAFF or 12345678 + 4*FF; FFFFFFFF; BFFFFFFF for some boards)
        'This way, not only uploaded file is checked against versioning but also uploaded file is checked against FTP transmission errors
        'Using MFR2 FTP session
        UpdateDSP = True
        Dim md5Provider As New MD5CryptoServiceProvider
        Dim FileToUpload As String = DSP.ContainerFolder & DSP.FileName
        ' Spaces become dashes so the remote path stays a single argument in the md5sum, spiflash
        ' and rm commands built later. FileName is the remote /tmp path; shortFileName is the bare
        ' name, used only in messages.
        Dim FileName As String = "/tmp/" & DSP.FileName.Replace(" ", "-")
        Dim shortFileName As String = DSP.FileName.Replace(" ", "-")
        ' FTPattempts serves as the retry counter for three stages: upload, remote MD5 check, and
        ' the write/verify cycle. It is reset to 0 before the Md5 and ReFlash stages.
        Dim FTPattempts As Byte = 0
        Dim DSP_bytes As Byte()
        ' The version signature is stamped at byte offset 7936, with the four steering bytes right
        ' after it. UNM/3S2 boards use a 4-byte signature, so their steering bytes sit at
        ' 7940–7943; the other boards use a 2-byte signature, so theirs sit at 7938–7941.
        Dim version_pointer As Integer = 7936 ' As stated in MFR ICD.pdf.
        Dim version_signature As Byte()
        ' The buffer is 512 KiB (524288 bytes) for UNM/3S2 and 256 KiB (262144 bytes) otherwise.
        ' Array.CreateInstance returns a zero-filled array, so bytes past the end of the file stay
        ' 0 unless the LUT padding below overwrites them. A file larger than the buffer makes
        ' Array.Copy throw.
        If boardName.Contains("UNM/3S2") Then
            DSP_bytes = Array.CreateInstance(GetType(Byte), 512 * 1024)
            version_signature = {&H78, &H56, &H34, &H12}
        Else
            DSP_bytes = Array.CreateInstance(GetType(Byte), 256 * 1024)
            version_signature = {&HAA, &HFF}
        End If
        Dim version_steeringbytes_pointer As Integer = version_pointer + version_signature.Length
        Dim version_steeringbytes_signature(3) As Byte
        ' Boards whose name contains DTX, DTR, RTX, UCM, DCM or SFP get BF FF FF FF when DSP.LUT
        ' is False. Every other case, including those boards with LUT set, gets FF FF FF FF.
        If boardName.Contains("DTX") OrElse boardName.Contains("DTR") OrElse boardName.Contains("RTX") OrElse _
            boardName.Contains("UCM") OrElse boardName.Contains("DCM") OrElse boardName.Contains("SFP") Then
            If Not DSP.LUT Then
                version_steeringbytes_signature = {&HBF, &HFF, &HFF, &HFF}
            Else
                version_steeringbytes_signature = {&HFF, &HFF, &HFF, &HFF}
            End If
        Else
            version_steeringbytes_signature = {&HFF, &HFF, &HFF, &HFF}
        End If
        ' The file is copied to the start of the buffer, and the two stamping loops then overwrite
        ' bytes that came from the file. The image that gets flashed therefore differs from the
        ' file on disk.
        Dim DSPFileBytes As Byte() = File.ReadAllBytes(FileToUpload)
        Array.Copy(DSPFileBytes, 0, DSP_bytes, 0, DSPFileBytes.Length)
        For i = 0 To version_signature.Length - 1 ' Overwrite DSP version bytes.
            DSP_bytes(version_pointer + i) = version_signature(i)
        Next i
        For i = 0 To version_steeringbytes_signature.Length - 1
            DSP_bytes(version_steeringbytes_pointer + i) = version_steeringbytes_signature(i)
        Next i
        ' For LUT images shorter than 232 KiB (237568 bytes), the gap from the end of the file up
        ' to index 237567 is filled with FF. Example: a 200000-byte file gets FF at
        ' 200000..237567, and from 237568 to the end of the buffer the bytes stay 0.
        If DSP.LUT AndAlso DSPFileBytes.Length < 232 * 1024 Then
            For i = DSPFileBytes.Length To (232 * 1024) - 1
                DSP_bytes(i) = &HFF
            Next i
        End If
        ' The MD5 covers the whole stamped and padded buffer rather than the file, because that
        ' buffer is what gets uploaded. The lowercase hex string without dashes is 32 characters
        ' long, the same form md5sum prints at the start of its output, so the two compare as
        ' plain text.
        Dim hash As String = BitConverter.ToString(md5Provider.ComputeHash(DSP_bytes)).Replace("-", "").ToLower()
' Upload is re-entered after an FTP error or an MD5 mismatch, and each re-entry checks free memory
' again before sending.
Upload:
        ' Check space.
        AddLineToTerminal(dlgUpdate.TerminalPane1, "Checking free memory ... ")
        Application.DoEvents()
        Dim freeMemory As Integer
        Try
            freeMemory = UpdatingFrame.GetUsableRam()
        Catch ex As Exception
            MsgBox("Error checking for free memory.", MsgBoxStyle.Exclamation, UpdatingFrame.GraphProperties.Label)
            UpdateDSP = False
            GoTo Finish2
        End Try
        ' The GetUsableRam figure is compared directly with the buffer length. A failure here, or
        ' in the query itself, jumps to Finish2, since nothing has been uploaded yet that would
        ' need removing.
        If DSP_bytes.Length > freeMemory Then
            CMessageBox.Show("Free memory lacking on frame.", UpdatingFrame.GraphProperties.Label) 'If saved bytes array length is short than space, frame may lack free memory. If the opposite, proceed.
            UpdateDSP = False
            GoTo Finish2
        End If
        SetLastLineOnTerminal(dlgUpdate.TerminalPane1, dlgUpdate.TerminalPane1.LastLine & "done")
        AddLineToTerminal(dlgUpdate.TerminalPane1, "Uploading " & DSP.FileName)
        Application.DoEvents()
        ' The log file is overwritten with the whole terminal text at each milestone, so it
        ' mirrors what the user saw up to wherever the method stops.
        File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)
        ' Upload file.
        mfr.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UploadStreamAsync(DSP_bytes, FileName)
        Do
            SetLastLineOnTerminal(dlgUpdate.TerminalPane1, "Uploading " & DSP.FileName & " (" & mfr.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ProgressPercentage & "%)")
            SetProgressBarValue(dlgUpdate.pBar, mfr.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ProgressPercentage * 0.09)
            Wait(100)
        Loop Until mfr.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ProgressPercentage = 100 OrElse mfr.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException IsNot Nothing
        ' The first upload error retries at once without asking. Once FTPattempts exceeds 1, the
        ' user chooses Retry (back to Upload) or Cancel, which logs the exception message and
        ' skips to Finish2.
        If mfr.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException IsNot Nothing Then
            FTPattempts += 1
            If FTPattempts > 1 Then
                If CMessageBox.Show("Error uploading " & shortFileName & " file: " & mfr.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException.Message, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                    GoTo Upload
                Else
                    UpdateDSP = False
                    File.AppendAllText(LogFile, mfr.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.AsyncException.Message)
                    GoTo Finish2
                End If
            Else
                SetLastLineOnTerminal(dlgUpdate.TerminalPane1, "Uploading " & DSP.FileName & ": error. Retry now.")
                AddLineToTerminal(dlgUpdate.TerminalPane1, "")
                GoTo Upload
            End If
        Else
            SetLastLineOnTerminal(dlgUpdate.TerminalPane1, "Uploading " & DSP.FileName & " (" & mfr.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ProgressPercentage & "%)")
            AddLineToTerminal(dlgUpdate.TerminalPane1, "")
            SetProgressBarValue(dlgUpdate.pBar, 9) ' 9%
            Application.DoEvents()
            File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)
            FTPattempts = 0
' Md5 runs md5sum on the uploaded file over Telnet with a 15-second timeout. Live output is echoed
' to the terminal with the "# " prompt stripped until the command completes or reports an error.
Md5:        ' Check file integrity with MD5SUM.
            FTPattempts += 1
            mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("md5sum " & FileName, 15000)
            Do
                Application.DoEvents()
                For Each c As Char In UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncHotResponse.Replace("# ", "")
                    AddCharToTerminal(dlgUpdate.TerminalPane1, c)
                Next
            Loop Until mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete OrElse mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0
            File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)
            ' Three failures are told apart: a session error, an empty response, and a response
            ' under 32 characters. The first failure (counter 1) retries silently and the next
            ' (counter 2) asks the user. Cancel goes to Finish, so the uploaded file is deleted.
            If mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                If FTPattempts >= 2 Then
                    If CMessageBox.Show("Error requesting md5sum of " & shortFileName & " file: " & mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                        GoTo Md5
                    Else
                        UpdateDSP = False
                        GoTo Finish
                    End If
                Else
                    GoTo Md5
                End If
            ElseIf Not mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length > 0 Then
                If FTPattempts >= 2 Then
                    If CMessageBox.Show("Error requesting md5sum of " & shortFileName & " file: no response.", UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                        GoTo Md5
                    Else
                        UpdateDSP = False
                        GoTo Finish
                    End If
                Else
                    GoTo Md5
                End If
            ElseIf Not mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length >= 32 Then
                If FTPattempts >= 2 Then
                    If CMessageBox.Show("Error requesting md5sum of " & shortFileName & " file: wrong response.", UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                        GoTo Md5
                    Else
                        UpdateDSP = False
                        GoTo Finish
                    End If
                Else
                    GoTo Md5
                End If
            End If
            ' The first 32 characters of md5sum's output are the hex digest. A mismatch with the
            ' local hash means the stored file differs from the buffer, so Retry uploads again
            ' from scratch rather than only re-hashing.
            Dim md5sum As String = mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Substring(0, 32)
            If Not md5sum = hash Then
                If CMessageBox.Show("Error uploading " & shortFileName & " file: MD5SUM mismatch." & vbNewLine & md5sum, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                    GoTo Upload
                Else
                    UpdateDSP = False
                    GoTo Finish
                End If
            End If
        End If
        AddLineToTerminal(dlgUpdate.TerminalPane1, "")
        SetProgressBarValue(dlgUpdate.pBar, 10) ' 10%
        Application.DoEvents()
        File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)
        ' These locals are shared by the write, read-back and Restore stages. number accumulates
        ' raw shell output, oldestNumber and pBarOldValue carry the last parsed percentage, and
        ' TimeSpan is read only by Restore to pace its progress bar.
        Dim tries As Integer = 0
        Dim TimeSpan As TimeSpan
        Dim expectedResponse As String = ""
        Dim startTime As Date
        Dim write As String
        Dim answer As String
        Dim number As String
        Dim oldestNumber As String
        Dim pBarOldValue As Integer
        FTPattempts = 0
' Each pass increments FTPattempts. A second pass happens without asking after a first-try write
' exception or a first read-back MD5 mismatch; further passes after a write exception need the
' user's Retry.
ReFlash:    FTPattempts += 1
        ' SPI flash.
        Dim dspFileInfo As New FileInfo(FileToUpload)
        ' The duration depends on the local file length (threshold 1414608 bytes) and on whether
        ' the frame's main board is "EK-MFR/1". On that board it is 24 s below the threshold and 2
        ' min above; elsewhere it is 8 s or 50 s. Example: a 200000-byte file on an "EK-MFR/1"
        ' frame gives 24 s.
        If dspFileInfo.Length < 1414608 Then
            If mfr.AssociatedFrame.MainBoard.BoardName = "EK-MFR/1" Then
                TimeSpan = New TimeSpan(0, 0, 24) ' Need just 24 seconds to reflash UNM/3S2 flash.
            Else
                TimeSpan = New TimeSpan(0, 0, 8) ' Need just 8 seconds to reflash.
            End If
        Else
            If mfr.AssociatedFrame.MainBoard.BoardName = "EK-MFR/1" Then
                TimeSpan = New TimeSpan(0, 2, 0) ' Need 2 minutes to reflash UNM/3S2 flash.
            Else
                TimeSpan = New TimeSpan(0, 0, 50) ' Need just 50 seconds to reflash.
            End If
        End If
        expectedResponse = "" ' Should return "" if successfully.
        startTime = Now
        ' Command layout: spiflash [-i] -w <remote file> [-o 0x<offset>]
        ' /dev/qspi_slot<slot>_<Flash>. Example: Invert False, Offset 65536, slot 3, Flash "0" and
        ' file "dsp v2.bin" give "spiflash -w /tmp/dsp-v2.bin -o 0x10000 /dev/qspi_slot3_0". An
        ' Offset of 0 leaves out -o.
        write = "spiflash"
        If DSP.Invert Then write += " -i"
        write += " -w " & FileName
        If DSP.Offset > 0 Then write += " -o 0x" & Hex(DSP.Offset)
        write += " /dev/qspi_slot" & slot & "_" & DSP.Flash
        AddLineToTerminal(dlgUpdate.TerminalPane1, write)
        AddLineToTerminal(dlgUpdate.TerminalPane1, "")
        Application.DoEvents()
        File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)
        Try
            ' Write sends the command synchronously and returns the first chunk of output. An
            ' exception retries once silently; after that the user picks Retry or Cancel. Cancel
            ' closes the dialog, logs the command with the message, and returns False at once.
            answer = mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Write(write, 0) ' Timeout is passed, so maximum timeout of telnet session will manage.
        Catch ex As Exception
            If FTPattempts > 1 Then
                If CMessageBox.Show(ex.Message, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                    GoTo ReFlash
                Else
                    CloseForm(dlgUpdate)
                    File.AppendAllText(LogFile, write & " " & ex.Message)
                    Return False
                End If
            Else
                GoTo ReFlash
            End If
        End Try
        For Each c As Char In answer
            AddCharToTerminal(dlgUpdate.TerminalPane1, c)
        Next
        Application.DoEvents()
        File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)
        number = answer
        oldestNumber = ""
        ' Output is read in chunks until the accumulated text ends with the "# " prompt or
        ' contains ERROR, Error or error. Whenever the terminal's last line changes and ends in
        ' "%", its number is parsed and the bar shows 10 + value × 0.1, so writing fills 10–20%;
        ' for example, "45%" gives 14.5.
        Do
            Application.DoEvents()
            If mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AvailableBytes Then
                answer = mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Read()
                For Each c As Char In answer
                    AddCharToTerminal(dlgUpdate.TerminalPane1, c)
                Next
                number += answer
                If dlgUpdate.TerminalPane1.LastLine <> oldestNumber Then ' Avoid many Int32.TryParse() in each loop.
                    oldestNumber = dlgUpdate.TerminalPane1.LastLine
                    If oldestNumber.EndsWith("%") Then Int32.TryParse(oldestNumber.TrimEnd(CType("%", Char)), pBarOldValue)
                End If
                If dlgUpdate.pBar.Value < 100 AndAlso dlgUpdate.TerminalPane1.LastLine.EndsWith("%") Then SetProgressBarValue(dlgUpdate.pBar, 10 + pBarOldValue * 0.1)
            End If
        Loop Until number.EndsWith("# ") Or number.Contains("ERROR") Or number.Contains("Error") Or number.Contains("error")
        ' The first matching spelling sets the index, checked in the order ERROR, Error, error.
        ' The message runs from seven characters past that index up to the next line feed; for
        ' example, "ERROR: bad id" followed by a line feed shows "bad id". With no line feed after
        ' it, no message appears, but False is still returned.
        If number.Contains("ERROR") Or number.Contains("Error") Or number.Contains("error") Then
            Dim error_index As Integer
            If number.Contains("ERROR") Then
                error_index = number.IndexOf("ERROR")
            ElseIf number.Contains("Error") Then
                error_index = number.IndexOf("Error")
            Else
                error_index = number.IndexOf("error")
            End If
            CloseButton.Enable(Me)
            CloseForm(dlgUpdate)
            For i = error_index + 7 To number.Length - 1
                If number.Substring(i, 1) = vbLf Then
                    CMessageBox.Show("Error updating device of slot " & slot & ": " & number.Substring(error_index + 7, i - error_index - 7), UpdatingFrame.GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit For
                End If
            Next
            Return False
        ElseIf number.Contains("SPI flash not found") Then
            CloseForm(dlgUpdate)
            CMessageBox.Show("Error updating device of slot " & slot & ": SPI flash not found", UpdatingFrame.GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        AddLineToTerminal(dlgUpdate.TerminalPane1, "")
        File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)
        tries = 0
' The read-back always passes -o, giving "-o 0x0" when Offset is 0, and saves the flash contents
' to the remote file with "_r" appended. It keeps its own counter, tries, so a failed first read
' retries silently and later ones ask.
ReadFlash:
        tries += 1
        write = "spiflash -o 0x" & Hex(DSP.Offset) & " -r " & FileName & "_r /dev/qspi_slot" & slot & "_" & DSP.Flash
        AddLineToTerminal(dlgUpdate.TerminalPane1, write)
        AddLineToTerminal(dlgUpdate.TerminalPane1, "")
        Application.DoEvents()
        File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)
        Try
            answer = mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Write(write, 0) ' Timeout is passed, so maximum timeout of telnet session will manage.
        Catch ex As Exception
            If tries > 1 Then
                If CMessageBox.Show(ex.Message, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                    GoTo ReadFlash
                Else
                    CloseForm(dlgUpdate)
                    File.AppendAllText(LogFile, write & " " & ex.Message)
                    Return False
                End If
            Else
                GoTo ReadFlash
            End If
        End Try
        For Each c As Char In answer
            AddCharToTerminal(dlgUpdate.TerminalPane1, c)
        Next
        Application.DoEvents()
        File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)
        ' This is the same reading loop as the write stage, but the bar shows 20 + value / 10, so
        ' reading fills 20–30%. oldestNumber is not cleared, so a percentage line equal to the
        ' write stage's last one is not parsed again.
        number = answer
        Do
            Application.DoEvents()
            If mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AvailableBytes Then
                answer = mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.Read()
                For Each c As Char In answer
                    AddCharToTerminal(dlgUpdate.TerminalPane1, c)
                Next
                number += answer
                If dlgUpdate.TerminalPane1.LastLine <> oldestNumber Then ' Avoid many Int32.TryParse() in each loop.
                    oldestNumber = dlgUpdate.TerminalPane1.LastLine
                    If oldestNumber.EndsWith("%") Then Int32.TryParse(oldestNumber.TrimEnd(CType("%", Char)), pBarOldValue)
                End If
                If dlgUpdate.pBar.Value < 100 AndAlso dlgUpdate.TerminalPane1.LastLine.EndsWith("%") Then SetProgressBarValue(dlgUpdate.pBar, 20 + (pBarOldValue / 10))
            End If
        Loop Until number.EndsWith("# ") Or number.Contains("ERROR") Or number.Contains("Error") Or number.Contains("error")
        ' Only output containing "Done!" counts as a successful read. Anything else goes to the
        ' Else branch, which rereads or, once the user cancels, falls into Restore.
        If number.Contains("Done!") Then
            AddLineToTerminal(dlgUpdate.TerminalPane1, "") ' jump line.
            SetProgressBarValue(dlgUpdate.pBar, 30) ' 30%
            File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)
            tries = 0
            ' md5sum runs on the read-back file; the first failure retries without asking, later
            ' ones ask, and Cancel goes to Restore. The loop ends only on a response of at least
            ' 32 characters with no session error.
            Do
                tries += 1
                mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("md5sum " & FileName & "_r", 15000)
                Do
                    Application.DoEvents()
                    For Each c As Char In UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncHotResponse.Replace("# ", "")
                        AddCharToTerminal(dlgUpdate.TerminalPane1, c)
                    Next
                Loop Until mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete OrElse mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0
                File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)
                If mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                    If tries >= 2 AndAlso CMessageBox.Show(mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> Windows.Forms.DialogResult.Retry Then
                        GoTo Restore
                    End If
                ElseIf Not mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length > 0 Then
                    If tries >= 2 AndAlso CMessageBox.Show("Error requesting md5sum of " & shortFileName & "_r file: no response.", UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> Windows.Forms.DialogResult.Retry Then
                        GoTo Restore
                    End If
                ElseIf Not mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Length >= 32 Then
                    If tries >= 2 AndAlso CMessageBox.Show("Error requesting md5sum of " & shortFileName & "_r file: wrong response.", UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> Windows.Forms.DialogResult.Retry Then
                        GoTo Restore
                    End If
                Else
                    Exit Do
                End If
            Loop
            Dim md5sum_r As String = mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Substring(0, 32)
            AddLineToTerminal(dlgUpdate.TerminalPane1, "") ' jump line.
            File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)
            ' The read-back file is removed before the comparison; the output of rm is echoed but
            ' not checked.
            mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("rm " & FileName & "_r", 5000)
            Do
                Application.DoEvents()
                For Each c As Char In UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncHotResponse.Replace("# ", "")
                    AddCharToTerminal(dlgUpdate.TerminalPane1, c)
                Next
            Loop Until mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete OrElse mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0
            AddLineToTerminal(dlgUpdate.TerminalPane1, "") ' jump line.
            File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)
            AddLineToTerminal(dlgUpdate.TerminalPane1, "Verifying flash ... ")
            ' A read-back digest equal to the local hash means the flash returned exactly the
            ' uploaded buffer, and control goes to Reset. On a mismatch, one more write is made
            ' while FTPattempts is under 2; otherwise the user is told and Restore runs.
            If md5sum_r = hash Then
                SetLastLineOnTerminal(dlgUpdate.TerminalPane1, dlgUpdate.TerminalPane1.LastLine & "done")
                AddLineToTerminal(dlgUpdate.TerminalPane1, "")
                File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)
                GoTo Reset
            Else
                SetLastLineOnTerminal(dlgUpdate.TerminalPane1, dlgUpdate.TerminalPane1.LastLine & "failed")
                AddLineToTerminal(dlgUpdate.TerminalPane1, "Retry now")
                AddLineToTerminal(dlgUpdate.TerminalPane1, "")
                AddLineToTerminal(dlgUpdate.TerminalPane1, "")
                File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)
                If FTPattempts < 2 Then
                    GoTo ReFlash
                Else
                    CMessageBox.Show("Error updating DSP of board on slot " & slot & ".", UpdatingFrame.GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    GoTo Restore
                End If
            End If
        Else
            If tries < 2 OrElse CMessageBox.Show("Error reading flash: " & number, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                GoTo ReadFlash
            Else
' Restore marks the update failed and creates a 256 KiB file of zeros next to the uploaded file
' (dd with bs=1k count=256, 262144 bytes). It writes that file with the same invert, offset and
' device options as the original write, under a 240-second timeout (120 × 2000 ms).
Restore:        UpdateDSP = False
                CMessageBox.Show("DSP of board on slot " & slot & " will be now go back to old revision.", UpdatingFrame.GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Information)
                mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("dd if=/dev/zero of=" & FileName & "_0 bs=1k count=256", 5000)
                Do
                    Application.DoEvents()
                    For Each c As Char In UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncHotResponse.Replace("# ", "")
                        AddCharToTerminal(dlgUpdate.TerminalPane1, c)
                    Next
                Loop Until mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete OrElse mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0
                File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)
                ' If creating the zero file fails, the user is told and flashing is skipped. The
                ' jump to Finish still removes the uploaded file.
                If mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                    CMessageBox.Show("Irreversible error while going back to old DSP revision." & vbNewLine & "Error creating " & shortFileName & "_0 file: " & mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    write = "spiflash" & If(DSP.Invert, " -i", "") & " -w " & FileName & "_0" & If(DSP.Offset > 0, " -o 0x" & Hex(DSP.Offset), "") & " /dev/qspi_slot" & slot & "_" & DSP.Flash
                    mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync(write, 120 * 2000)
                    ' While the restore write runs, the bar counts down from its current value in
                    ' step with elapsed time over TimeSpan. Example: with the bar at 30 and
                    ' TimeSpan 8 s, it shows 30 − 15 = 15 after 4 s and 0 from 8 s on. Once it
                    ' reaches 0 it is no longer updated.
                    pBarOldValue = dlgUpdate.pBar.Value
                    startTime = Now
                    Do
                        Application.DoEvents()
                        If dlgUpdate.pBar.Value > 0 Then
                            Dim pBarActValue As Integer = (((Now - startTime).TotalSeconds / TimeSpan.TotalSeconds) * pBarOldValue)
                            If pBarActValue < 0 Then pBarActValue = 0
                            SetProgressBarValue(dlgUpdate.pBar, Max(0, pBarOldValue - pBarActValue))
                        End If
                        For Each c As Char In UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncHotResponse.Replace("# ", "")
                            AddCharToTerminal(dlgUpdate.TerminalPane1, c)
                        Next
                    Loop Until mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete OrElse mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0
                    File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)
                    If mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                        CMessageBox.Show("Irreversible error while going back to old DSP revision." & vbNewLine & "Error flashing " & shortFileName & "_0 file: " & mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, UpdatingFrame.GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Else
                        ' The restore output is searched with the same rules as the main write:
                        ' the text after an error word up to the next line feed, or "SPI flash not
                        ' found". Either is reported, but the method still goes on to cleanup.
                        expectedResponse = mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse
                        If expectedResponse.Contains("ERROR") Or expectedResponse.Contains("Error") Or expectedResponse.Contains("error") Then
                            Dim error_index As Integer
                            If expectedResponse.Contains("ERROR") Then
                                error_index = expectedResponse.IndexOf("ERROR")
                            ElseIf expectedResponse.Contains("Error") Then
                                error_index = expectedResponse.IndexOf("Error")
                            Else
                                error_index = expectedResponse.IndexOf("error")
                            End If
                            For i = error_index + 7 To expectedResponse.Length - 1
                                If expectedResponse.Substring(i, 1) = vbLf Then
                                    CMessageBox.Show("Irreversible error while going back to old DSP revision." & vbNewLine & "Error flashing " & shortFileName & "_0 file: " & expectedResponse.Substring(error_index + 7, i - error_index - 7), UpdatingFrame.GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    Exit For
                                End If
                            Next
                        ElseIf expectedResponse.Contains("SPI flash not found") Then
                            CMessageBox.Show("Irreversible error while going back to old DSP revision." & vbNewLine & "Error flashing " & shortFileName & "_0 file: SPI flash not found", UpdatingFrame.GraphProperties.Label, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                    End If
                    ' This wait loop also rewrites the log on every pass and ends on completion or
                    ' error. Finish then deletes the uploaded file, and Reset is skipped.
                    mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("rm " & FileName & "_0", 5000)
                    Do
                        Application.DoEvents()
                        For Each c As Char In UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncHotResponse.Replace("# ", "")
                            AddCharToTerminal(dlgUpdate.TerminalPane1, c)
                        Next
                        File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)
                        If mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete Then Exit Do
                    Loop Until mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0
                End If
                GoTo Finish
            End If
        End If
Reset:
        ' reset_all is sent after a verified flash. The countdown then waits one second per step
        ' from resetStart down to 0, giving resetStart + 1 steps: about 151 s for UCM/DCM boards
        ' and about 101 s for the others.
        mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("reset_all", 5000)
        Do
            Application.DoEvents()
            For Each c As Char In UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncHotResponse.Replace("# ", "")
                AddCharToTerminal(dlgUpdate.TerminalPane1, c)
            Next
        Loop Until mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete OrElse mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0
        Dim resetStart As Integer
        If boardName.Contains("UCM") OrElse boardName.Contains("DCM") Then
            resetStart = 150 'Sadly this board needs more seconds
        Else
            resetStart = 100
        End If
        For i As Integer = resetStart To 0 Step -1
            If i = resetStart Then
                AddLineToTerminal(dlgUpdate.TerminalPane1, "")
                AddLineToTerminal(dlgUpdate.TerminalPane1, "Wait for DSP programming (" & i & " sec.)")
            Else
                SetLastLineOnTerminal(dlgUpdate.TerminalPane1, "Wait for DSP programming (" & i & " sec.)")
            End If
            Wait(1000)
            ' Over the countdown the bar goes from 30 to 90% by the formula 30 + (resetStart − i)
            ' / resetStart × 60. Example: resetStart 100 and i 40 give 30 + 0.6 × 60 = 66.
            If dlgUpdate.pBar.Value < 100 Then SetProgressBarValue(dlgUpdate.pBar, 30 + ((resetStart - i) / resetStart * 60))
        Next i
        AddLineToTerminal(dlgUpdate.TerminalPane1, "Verifying board ...")
        Application.DoEvents()
        File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)
' Finish deletes the uploaded /tmp file. It is reached after the reset wait, after Restore, and
' from cancels in the MD5 stage, all of which come after a completed upload.
Finish: mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("rm " & FileName, 5000)
        Do
            Application.DoEvents()
            For Each c As Char In UpdatingFrame.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncHotResponse.Replace("# ", "")
                AddCharToTerminal(dlgUpdate.TerminalPane1, c)
            Next
            File.WriteAllText(LogFile, dlgUpdate.TerminalPane1.Text)
        Loop Until mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete OrElse mfr.AssociatedFrame.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0
        ' End of updating
Finish2:
        ' Finish2 is the common exit and is also reached directly when the free-memory check or
        ' the upload fails. It hides the upload picture, pauses 300 ms, and returns the result
        ' left in UpdateDSP.
        SetVisible(dlgUpdate.pct, False)
        Wait(300)
        Return UpdateDSP
    End Function
#End Region
#End Region

End Class
