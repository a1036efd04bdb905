' Reads and edits the license keys stored in a board's DSP flash on a remote frame, over a Telnet
' session and file transfer on the owner's associated frame. ShowDialog resets the form;
' btnRead_Click then stops services, dumps the flash to a file, downloads it into data, parses its
' "License Table" into KeyItem rows and records where each key's bytes sit. btnWrite_Click patches
' those offsets in data from the edited rows, wraps data in a 256 KiB image and flashes it back.
' Once services are stopped, MenuStopped is set, and closing the form then triggers a frame
' reboot.
Imports System.IO
Imports MyControls
Imports MyClasses.Mainframe

Public Class frmKeyLicenseManager

    Private ParentManager As frmManager
    ''' <summary>
    ''' True once the "ks" command has succeeded; it suppresses the read confirmation and makes
    ''' closing the form reboot the frame.
    ''' </summary>
    Private MenuStopped As Boolean
    ''' <summary>
    ''' Whole flash dump from the last successful read; btnWrite_Click patches it in place, so a
    ''' read must come first.
    ''' </summary>
    Private data As Byte()

    ''' <summary>
    ''' Absolute byte offsets into data of each key's 4 value bytes, one entry per KeyItem in the
    ''' order the rows were added to pnlLicenses.
    ''' </summary>
    Private MsbKeyIndices As New List(Of Integer)
    Private LsbKeyIndices As New List(Of Integer)

    ''' <summary>
    ''' Hides the base ShowDialog so every opening clears the board, the rows, the offsets and
    ''' MenuStopped, and disables Write until a read finds a license table.
    ''' </summary>
    Public Overloads Sub ShowDialog(ByVal owner As frmManager)

        ParentManager = owner

        cmbBoard.SelectedItem = Nothing
        cmbBoard.Text = ""
        pnlLicenses.Controls.Clear()
        btnWrite.Enabled = False

        MsbKeyIndices.Clear()
        LsbKeyIndices.Clear()

        MenuStopped = False

        ' Centres the dialog over the owner before showing it modally.
        Me.Location = New Point(owner.Left + (owner.Width - Me.Width) / 2, owner.Top + (owner.Height - Me.Height) / 2)

        MyBase.ShowDialog(owner)

    End Sub

    Private Sub btnRead_Click(sender As Object, e As EventArgs) Handles btnRead.Click

        Dim SkipLicenseCreation As Boolean

        If cmbBoard.SelectedIndex = -1 Then
            CMessageBox.Show("Select a board before proceed.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        ' When services were already stopped by an earlier read, the warning is not shown again.
        If MenuStopped = False Then
            If CMessageBox.Show("This operation will cause an out of service." & vbCr & vbLf & "Continue?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.No Then
                Return
            End If
        End If

        cmbBoard.Enabled = False
        btnRead.Enabled = False
        btnWrite.Enabled = False
        btnClose.Enabled = False

        pnlLicenses.Controls.Clear()

        tsslMessage.Text = "Stopping services"

        ' Lets the status text repaint before the blocking Telnet calls.
        Application.DoEvents()

        'DTX2 F/W Version
        Dim sAxxxVersion As String = cmbBoard.SelectedItem.ToString

        'Board number
        Dim brdNum As Integer = CInt(sAxxxVersion.Substring(5, 1))

        ' Every failure jumps to Finish inside this With block, so the buttons are always restored
        ' and the session is always disconnected.
        With ParentManager.ParentMainframe.AssociatedFrame
            If .Mfr2Compatibility.Telnet.PrimarySession.Connected = False Then
                Try
                    .Mfr2Compatibility.Telnet.PrimarySession.Connect(Common.SyremexUsername, Common.Mfr2SyremexPassword)
                Catch ex As Exception
                    CMessageBox.Show(ex.Message, "")
                    GoTo Finish
                End Try
            End If

            Try
                .Mfr2Compatibility.Telnet.PrimarySession.Write("ks", 10000)
            Catch ex As Exception
                CMessageBox.Show(ex.Message, "")
                GoTo Finish
            End Try

            ' Set only after "ks" succeeded, so a failed connect or stop does not force a reboot
            ' on close.
            MenuStopped = True

            tsslMessage.Text = "Reading licenses"

            Application.DoEvents()

            Try
                .Mfr2Compatibility.Telnet.PrimarySession.Write("reset_all", 5000)
            Catch ex As Exception
                CMessageBox.Show(ex.Message, "")
                GoTo Finish
            End Try

            Wait(4000)

            ' The dump runs asynchronously; the loop below pumps UI messages until it either
            ' completes or reports an error.
            .Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("read_dsp_flash -f /tmp/lut.bin " & brdNum, 20000)

            Do
                Application.DoEvents()
            Loop While Not (.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete Or .Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0)

            If .Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                CMessageBox.Show(.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, "")
            ElseIf Not .Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Contains("written") Then
                Dim errorParts As String() = .Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Split(vbCr)
                If errorParts.Length > 2 Then
                    CMessageBox.Show(errorParts(errorParts.Length - 2), "")
                Else
                    CMessageBox.Show("Error reading key.", "")
                End If
            Else

                'Download file
                Try
                    .DownloadFile("/tmp/lut.bin", Common.GetAppDataFolder() & "\lut.bin")
                Catch ex As Exception
                    CMessageBox.Show(ex.Message, "")
                    GoTo Finish
                End Try

                'Delete remote file
                Try
                    ' Failing to delete the remote copy is ignored; the local copy is what
                    ' matters.
                    .DeleteFile("/tmp/lut.bin", True)
                Catch ex As Exception
                End Try

                'Read Local File
                Try
                    data = File.ReadAllBytes(Common.GetAppDataFolder() & "\lut.bin")
                Catch ex As Exception
                    CMessageBox.Show(ex.Message, "")
                    GoTo Finish
                End Try

                Dim PartType As String
                Dim PartCount As UInt16

                Dim partData As Byte()

                ' Parses the 7824 bytes at offset 368, so data must hold at least 8192 bytes or
                ' Array.Copy throws.
                partData = New Byte(7823) {}
                Array.Copy(data, 368, partData, 0, 7824)

                Dim i As Integer = 0

                ' Walks entries laid out as a 32-byte name, a 2-byte count, 2 more bytes and then
                ' the entry body; a first byte of 0xFF or a count of 0 ends the walk.
                While i <= 7823 AndAlso partData(i) <> &HFF

                    PartType = GetString(partData, i, 32)
                    ' BitConverter uses machine byte order; on x86 byte i+32 is the low byte.
                    PartCount = BitConverter.ToUInt16(New Byte() {partData(i + 32), partData(i + 33)}, 0)

                    If PartCount = 0 Then Exit While

                    If PartType = "License Table" Then
                        ' License records are 20 bytes each: a 16-byte label followed by a 4-byte
                        ' value.
                        Dim partData2 As Byte() = New Byte(20 * PartCount - 1) {}
                        Array.Copy(partData, i + 36, partData2, 0, 20 * PartCount)

                        ' Records come in pairs (ii and ii+1), one holding the MSB half and the
                        ' other the LSB half of the same key; each pair becomes one row.
                        For ii As Integer = 0 To PartCount - 1 Step 2

                            Dim ctrl As New KeyItem

                            Dim sTempLbl As String = GetString(partData2, 20 * ii, 16)

                            ' Both labels of a pair are expected to share a name, so the row name
                            ' comes from record ii with the MSB/LSB marker stripped.
                            ctrl.KeyName = sTempLbl.Replace("LSB", "").Replace("MSB", "").Trim

                            Dim rawVal1 As UInt32 = BitConverter.ToUInt32(New Byte() {partData2(20 * ii + 16), partData2(20 * ii + 1 + 16), partData2(20 * ii + 2 + 16), partData2(20 * ii + 3 + 16)}, 0)
                            ' 20*ii+36 equals 20*(ii+1)+16, the value field of the pair's second
                            ' record.
                            Dim rawVal2 As UInt32 = BitConverter.ToUInt32(New Byte() {partData2(20 * ii + 36), partData2(20 * ii + 1 + 36), partData2(20 * ii + 2 + 36), partData2(20 * ii + 3 + 36)}, 0)

                            Dim bMSB(3) As Byte
                            Dim bLSB(3) As Byte

                            ' On a little-endian machine this splits the value back into its flash
                            ' byte order, which btnWrite_Click relies on when copying bytes
                            ' straight back.
                            bMSB(0) = rawVal1 And &HFFUL
                            bMSB(1) = (rawVal1 >> 8) And &HFFUL
                            bMSB(2) = (rawVal1 >> 16) And &HFFUL
                            bMSB(3) = (rawVal1 >> 24) And &HFFUL

                            bLSB(0) = rawVal2 And &HFFUL
                            bLSB(1) = (rawVal2 >> 8) And &HFFUL
                            bLSB(2) = (rawVal2 >> 16) And &HFFUL
                            bLSB(3) = (rawVal2 >> 24) And &HFFUL

                            Dim stringVersion1 As String = ""
                            For aa As Integer = 0 To 3
                                stringVersion1 += Format(bMSB(aa), "000") & "."
                            Next
                            stringVersion1 = stringVersion1.TrimEnd(".")
                            Dim stringVersion2 As String = ""
                            For aa As Integer = 0 To 3
                                stringVersion2 += Format(bLSB(aa), "000") & "."
                            Next
                            stringVersion2 = stringVersion2.TrimEnd(".")

                            ' The label of the first record decides which record is MSB; if it
                            ' lacks "MSB", the second record is treated as MSB.
                            If sTempLbl.Contains("MSB") Then
                                ctrl.MSB = stringVersion1
                                ctrl.LSB = stringVersion2
                                ' Offset = dump start 368 + entry start i + 36 + record offset +
                                ' 16; for i=0, ii=2 this gives 460, and the partner record's value
                                ' is at 480.
                                MsbKeyIndices.Add(368 + i + 36 + (20 * ii) + 16)
                                LsbKeyIndices.Add(368 + i + 36 + (20 * ii) + 36)
                            Else
                                ctrl.MSB = stringVersion2
                                ctrl.LSB = stringVersion1
                                MsbKeyIndices.Add(368 + i + 36 + (20 * ii) + 36)
                                LsbKeyIndices.Add(368 + i + 36 + (20 * ii) + 16)
                            End If

                            ' ii is even, so ii/2 is the row number; rows are stacked 20 pixels
                            ' apart.
                            ctrl.Location = New Point(0, 20 * (ii / 2))

                            pnlLicenses.Controls.Add(ctrl)
                        Next

                        ' Write is enabled only when a license table was actually parsed.
                        SkipLicenseCreation = True

                        Exit While
                    End If

                    ' Advances past the entry header and PartCount 4-byte items to the next entry.
                    i += 36 + PartCount * 4
                End While
            End If

Finish:
            cmbBoard.Enabled = True
            btnRead.Enabled = True
            ' Stays False on any early exit, so Write is offered only after a successful parse.
            btnWrite.Enabled = SkipLicenseCreation
            btnClose.Enabled = True

            tsslMessage.Text = ""

            .Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
        End With

    End Sub

    Private Sub btnWrite_Click(sender As Object, e As EventArgs) Handles btnWrite.Click

        Dim address As Integer
        Dim board As Integer

        cmbBoard.Enabled = False
        btnRead.Enabled = False
        btnWrite.Enabled = False
        btnClose.Enabled = False

        'Check if data is valid
        For Each kl As KeyItem In pnlLicenses.Controls
            ' Or evaluates both boxes; a row fails if either key text does not verify.
            If kl.txtMsbKey.Verify(False) = False Or Not kl.txtLsbKey.Verify(False) Then
                CMessageBox.Show("Key for " & kl.lblName.Text & " firmware not valid.", "")
                GoTo Finish
            End If
        Next

        tsslMessage.Text = "Writing licenses"

        Application.DoEvents()

        ' Relies on the panel's control order matching the order the offsets were added during the
        ' read.
        For i As Integer = 0 To pnlLicenses.Controls.Count - 1
            Dim kl As KeyItem = pnlLicenses.Controls(i)

            'Update MSB
            Dim bMSB(3) As Byte
            For b As Integer = 0 To 3
                ' Each dotted part such as "007" converts implicitly to the byte 7.
                bMSB(b) = kl.MSB.Split(".")(b)
            Next
            Array.Copy(bMSB, 0, data, MsbKeyIndices(i), 4)

            'Update LSB
            Dim bLSB(3) As Byte
            For b As Integer = 0 To 3
                bLSB(b) = kl.LSB.Split(".")(b)
            Next
            Array.Copy(bLSB, 0, data, LsbKeyIndices(i), 4)

        Next

        ' Builds a 262144-byte (256 KiB) upload buffer.
        Dim data_buffer As Byte() = New Byte(256 * 1024 - 1) {}

        ' Places the dump at 229376 (224 KiB), so data can be at most 32768 bytes or the copy
        ' throws.
        Array.Copy(data, 0, data_buffer, 229376, data.Length)

        ' Fixed header bytes are written into the buffer ahead of the dump region, independent of
        ' the keys.
        data_buffer(7936) = &HAA
        data_buffer(7937) = 0
        data_buffer(7938) = &H40
        data_buffer(7939) = 0
        data_buffer(7940) = 0

        'DTX2 F/W Version
        Dim sAxxxVersion As String = cmbBoard.SelectedItem.ToString


        'Board number
        Dim brdNum As Integer = CInt(sAxxxVersion.Substring(5, 1))

        With ParentManager.ParentMainframe.AssociatedFrame

            'Upload Data
            Try
                ' The buffer is uploaded first so the flash command can read it from /tmp.
                .UploadData(data_buffer, "/tmp/dsp_lut.bin", Nothing)
            Catch ex As Exception
                CMessageBox.Show(ex.Message, "")
                GoTo Finish
            End Try

            ' Reading closed the session.
            If .Mfr2Compatibility.Telnet.PrimarySession.Connected = False Then
                Try
                    .Mfr2Compatibility.Telnet.PrimarySession.Connect(Common.SyremexUsername, Common.Mfr2SyremexPassword)
                Catch ex As Exception
                    CMessageBox.Show(ex.Message, "")
                    GoTo Finish
                End Try
            End If

            ' Resets the boards and waits 4 s before flashing, as the read path does.
            Try
                .Mfr2Compatibility.Telnet.PrimarySession.Write("reset_all", 5000)
            Catch ex As Exception
                CMessageBox.Show(ex.Message, "")
                GoTo Finish
            End Try

            Wait(4000)

            'Write Image
            If cmbBoard.SelectedItem.ToString.Contains("DTX/2") = True Then
                ' 16515072 is 0xFC0000; Hex() renders it without a prefix, hence the literal "0x".
                address = 16515072

                board = 0
            Else
                ' The key table's flash address is known only for DTX/2 boards.
                CMessageBox.Show("Writing keys is not supported on this board.", "")
                GoTo Finish
            End If

            ' For example, board 3 gives "spiflash -w /tmp/dsp_lut.bin -o 0xFC0000
            ' /dev/qspi_slot3_0".
            .Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("spiflash -w /tmp/dsp_lut.bin -o 0x" & Hex(address) & " /dev/qspi_slot" & brdNum & "_" & board, 30000)

            Do
                Application.DoEvents()
            Loop While Not (.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete OrElse .Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0)

            If .Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                CMessageBox.Show(.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, "")
            ElseIf Not .Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse.Contains("Done!") Then
                CMessageBox.Show(.Mfr2Compatibility.Telnet.PrimarySession.AsyncResponse, "")
            Else
                Try
                    .Mfr2Compatibility.Telnet.PrimarySession.Write("reset_all", 5000)
                Catch ex As Exception
                    CMessageBox.Show(ex.Message, "")
                    GoTo Finish
                End Try

                Dim impTxt As String = ""
                Dim oData As String

                ' After resetting, this polls every 5 s; when nothing has arrived, it resets again
                ' and issues read_slot, and the loop exits only once the accumulated output
                ' contains "end".
                Do
                    Wait(5000)

                    If .Mfr2Compatibility.Telnet.PrimarySession.AvailableBytes = 0 Then
                        ' Output is cleared only when the commands are re-issued, so text split
                        ' across polls still accumulates.
                        impTxt = ""

                        .Mfr2Compatibility.Telnet.PrimarySession.Write("reset_all", 5000)

                        Wait(1000)

                        .Mfr2Compatibility.Telnet.PrimarySession.Write("read_slot " & brdNum, 0)

                        Wait(500)
                    End If

                    ' A nonzero byte count counts as True; reading continues while data keeps
                    ' arriving.
                    While .Mfr2Compatibility.Telnet.PrimarySession.AvailableBytes
                        oData = .Mfr2Compatibility.Telnet.PrimarySession.Read
                        impTxt += oData
                        Wait(25)
                    End While

                Loop While Not impTxt.Contains("end")

                ' Removes the uploaded image only after a confirmed flash.
                .Mfr2Compatibility.Telnet.PrimarySession.Write("rm /tmp/dsp_lut.bin", 5000)

            End If
        End With

' Unlike the read path, this does not disconnect, and Write is re-enabled whatever the outcome.
Finish:
        cmbBoard.Enabled = True
        btnRead.Enabled = True
        btnWrite.Enabled = True
        btnClose.Enabled = True

        tsslMessage.Text = ""

    End Sub

    ''' <summary>
    ''' Requests the reboot itself, then clears MenuStopped before Close so FormClosing does not
    ''' reboot a second time.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click

        If MenuStopped = True Then
            ParentManager.ParentMainframe.DoRebootAsync(ParentManager)
        End If

        MenuStopped = False
        Me.Close()

    End Sub

    ''' <summary>
    ''' Covers closes that bypass btnClose, such as the title-bar button, after telling the user.
    ''' </summary>
    Private Sub frmKeyLicenseManager_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If MenuStopped = True Then
            MsgBox("The EK-MFR frame will be rebooted.", MsgBoxStyle.Information)
            ParentManager.ParentMainframe.DoRebootAsync(ParentManager)
        End If

    End Sub

    ''' <summary>
    ''' Decodes length bytes from start as characters, turning zero bytes into line feeds and
    ''' trimming them from both ends, so "MSB" followed by zero padding yields "MSB"; a zero in the
    ''' middle stays as a line feed.
    ''' </summary>
    Private Function GetString(ByVal data As Byte(), ByVal start As Integer, ByVal length As Integer) As String

        Dim s As String = ""

        For i As Integer = start To start + length - 1
            If data(i) = 0 Then s += vbLf Else s += Chr(data(i))
        Next

        Return s.Trim(vbLf)

    End Function

End Class
