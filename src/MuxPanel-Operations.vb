' Moves a multiplexer board's configuration between this panel and files on the frame.
' RefreshInputs polls each input's PidMeter and TableIn files and rebuilds that input's view only
' when the PidMeter hash differs from the one kept in PIDMeterMD5SUM. The Download helpers parse
' remap files from flash into the Remap, PNRemap and LCNRemap tables. DoApply goes the other way:
' it serialises those tables and the output stream, uploads them with Retry/Cancel loops, then
' waits until the board deletes TableOut before reading back output info. Throughout, an exception
' message containing "550" is treated as a file that is not there, and DoApply and ApplyCallback
' share pbValue as the progress base for each upload.
Imports System.IO, Microsoft.Win32
Imports System.Threading, System.Security
Imports System.Security.Cryptography, System.Text
Imports MyClasses
Imports MyControls

Partial Public Class MuxPanel
    Inherits UserControl

    ''' <summary>
    ''' For each input tab, either empties a view whose tag says not to refresh, or downloads the
    ''' board's meter and packet table and redraws the view. An input whose PidMeter is missing is
    ''' emptied and skips the redraw, the rate refresh and the label update at the end of the pass.
    ''' </summary>
    Private Sub RefreshInputs()
        For i As Integer = 0 To InputCount - 1

            Dim InputSW As StreamView.InputStreamView = GetInputSW(i)
            ' RefreshInput False with a populated tree resets the stream to no packets and an
            ' all-zero 8192-entry meter, so old data is not shown.
            If CType(TabStrip1.Items(i).Tag, InputTag).RefreshInput = False Then
                If InputSW.Nodes.Count = 0 Then Continue For
                InputSW.InputStream.Set(New DTVStream.Collections.PacketCollection(), False, New UInt32(8191) {})
            Else
                Dim MD5SUM As String
                Dim PidMeter As UInt32()
                Dim ErrorCount As Integer = 0

                ' The first failure retries silently; from the second on, the user picks Retry or
                ' Cancel, and Cancel jumps to SetInput with the all-zero meter allocated in the
                ' latest pass, skipping the hash check and the TableIn download.
                Do
                    ' A fresh zero meter each pass means a failed download never leaves values
                    ' from a previous pass in PidMeter.
                    PidMeter = New UInt32(8191) {}
                    Try
                        PidMeter = DownloadPidMeter(i, MD5SUM)
                        Exit Do
                    Catch ex As Exception
                        ' A missing file on the board clears the tree and moves to the next input;
                        ' the label shows only when this input is the selected tab and is a good
                        ' input.
                        If ex.Message.Contains("550") Then
                            InputSW.Nodes.Clear()
                            lblMuxManagerState.Visible = TabStrip1.SelectedIndex = i AndAlso CType(TabStrip1.Items(i).Tag, InputTag).GoodInput
                            Continue For
                        End If

                        ErrorCount += 1

                        If ErrorCount >= 2 Then
                            If CMessageBox.Show("Error downloading PidMeter" & (i + 1).ToString() & " file : " & ex.Message, "", MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Cancel Then
                                GoTo SetInput
                            End If
                        End If
                    End Try
                Loop

                ' An unchanged hash with a tree already built means the meter has not changed
                ' since the last refresh, so the TableIn download and redraw are skipped; an empty
                ' tree always forces a reload.
                If MD5SUM = PIDMeterMD5SUM(i) AndAlso InputSW.Nodes.Count <> 0 Then Continue For

                ' The hash is stored before TableIn is read, so a Cancel below still records this
                ' meter as seen.
                PIDMeterMD5SUM(i) = MD5SUM
                Dim TableIn As DTVStream.Collections.PacketCollection
                ErrorCount = 0

                ' Same retry policy as the meter loop, but Cancel leaves TableIn as the empty
                ' collection created in this pass and still applies it together with the new
                ' meter.
                Do
                    tslRefreshingInput.Text = "Refreshing " & TabStrip1.Items(i).Text
                    tslRefreshingInput.Visible = True
                    ' DoEvents lets the status text paint before the blocking download.
                    Application.DoEvents()

                    TableIn = New DTVStream.Collections.PacketCollection()

                    Try
                        TableIn = DownloadTableIn(i)
                        Exit Do
                    Catch ex As Exception
                        ErrorCount += 1

                        If ErrorCount >= 2 Then
                            If CMessageBox.Show("Error downloading TableIn" & (i + 1).ToString() & " file : " & ex.Message, "", MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Cancel Then
                                Exit Do
                            End If
                        End If
                    End Try
                Loop

SetInput:
                InputSW.InputStream.Set(TableIn, True, PidMeter)
            End If

            ' ShowingInput is set only around ShowStream, so it reads True only while the tree is
            ' being rebuilt.
            ShowingInput = True
            InputSW.ShowStream()
            ShowingInput = False
            ' The label appears only when this input is selected, is good and its tree came out
            ' empty; And evaluates all three terms.
            lblMuxManagerState.Visible = ((TabStrip1.SelectedIndex = i) _
                                            And CType(TabStrip1.Items(i).Tag, InputTag).GoodInput _
                                            And InputSW.Nodes.Count = 0)

            ' The flag is cleared after every input that reaches this point, so RefreshRates runs
            ' only for an input during whose pass the flag was True.
            If RefreshOutputRates Then
                RefreshRates()
            End If

            RefreshOutputRates = False

            tslRefreshingInput.Visible = False
        Next
    End Sub

    ''' <summary>
    ''' Writes the panel's configuration to the board: checks frame memory, sets the PAT's NIT
    ''' reference for the output standard, rebuilds packets, uploads per-input remap tables and the
    ''' output, delivery and info files, removes flash files of inputs that are not good, waits for
    ''' the board to consume TableOut and, for DVB, reads back EIT state. Every exit after the
    ''' memory check, including Cancel in any upload dialog, passes through ApplyError_Handle, which
    ''' closes dlgStatus and restores the UI.
    ''' </summary>
    Private Sub DoApply()
        ' The free-memory check runs only for frames flagged IsMfr1; other frames go straight to
        ' the table work.
        If _ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.IsMfr1 Then
            Dim MemFree As Integer

            Try
                MemFree = GetMemFree()
            Catch ex As Exception
                dlgStatus.Close()
                _ParentSlotPanel.ParentManager.EnableMenu()
                Me.Enabled = True
                btnApply.Enabled = True
                Me.Cursor = Cursors.Default
                _ParentSlotPanel.ParentManager.Activate()
                CMessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Call _ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
                Exit Sub
            End Try

            ' Below 768 the user may still proceed; No goes to the common cleanup with nothing
            ' uploaded.
            If MemFree < 768 Then
                If CMessageBox.Show("Frame resources limitation found. Instability could be happen." & vbNewLine & _
                                    "Proceed anyway?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.No Then
                    GoTo ApplyError_Handle
                End If
            End If
        End If

        ' DVB adds a NIT reference to the PAT only when the NIT lists transport streams; with an
        ' empty NIT but some PMTs it reruns the table change handler instead; ATSC always drops
        ' the reference. This runs before BuildPackets so the rebuilt packets carry the PAT
        ' change.
        Select Case OutputSW.Standard
            Case DTVStream.DTVStandard.DVB
                If OutputSW.OutputStream.NIT IsNot Nothing Then
                    If OutputSW.OutputStream.NIT.TransportStreams.Count <> 0 Then
                        OutputSW.OutputStream.PAT.AddNitReference()
                    Else
                        If OutputSW.OutputStream.PMTs.Count > 0 Then
                            Call pnlOutTables_ValuesChanged()
                        End If
                    End If
                End If
            Case DTVStream.DTVStandard.ATSC
                OutputSW.OutputStream.PAT.RemoveNitReference()
        End Select

        OutputSW.BuildPackets(True)

        Dim MFR As Mainframe = _ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame
        Dim CBack As New Mainframe.AsyncProgress(AddressOf ApplyCallback)
        ' pbValue is the progress offset: each finished upload adds 100 and ApplyCallback adds the
        ' live percentage on top. Example: with input 1's Remap done pbValue is 100, so PNRemap at
        ' 40 percent shows 140.
        pbValue = 0

        For i As Integer = 0 To InputCount - 1
            ' Only good inputs get tables uploaded; files left on flash for the other inputs are
            ' deleted further down.
            If CType(TabStrip1.Items(i).Tag, InputTag).GoodInput = True Then
                ' Runs before CreateTable so the serialised Remap table reflects its change.
                RemoveEnableFromRemapTableForUnusedPids(i)

                Dim rTable() As Byte = Remap(i).CreateTable()
                ' Retry repeats the upload as often as the user asks; Cancel jumps to the common
                ' cleanup, leaving files already uploaded on the board.
                Do
                    Try
                        MFR.UploadData(rTable, "/tmp/user_ram/mux/slot" & _ParentSlotPanel.BoardLocation & "/Remap" & (i + 1).ToString(), CBack)
                        Exit Do
                    Catch ex As Exception
                        If CMessageBox.Show("Error uploading Remap" & (i + 1).ToString() & " file: " & ex.Message, "", MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                            Continue Do
                        Else
                            GoTo ApplyError_Handle
                        End If
                    End Try
                Loop

                pbValue += 100

                Dim pnTable() As Byte = PNRemap(i).CreateTable()
                Dim pnFile As String

                ' PNRemap goes to RAM only for a MUX board whose manager version is at least
                ' "1.26"; other boards and older versions keep it in flash.
                If _ParentBoardType = BoardType.MUX AndAlso MuxManagerVersion.IsGreaterOrEqualsTo("1.26") Then
                    pnFile = "/tmp/user_ram/mux/slot" & _ParentSlotPanel.BoardLocation & "/PNRemap" & (i + 1).ToString()
                Else
                    pnFile = "/user_flash/mux/slot" & _ParentSlotPanel.BoardLocation & "/PNRemap" & (i + 1).ToString()
                End If

                Do
                    Try
                        MFR.UploadData(pnTable, pnFile, CBack)
                        Exit Do
                    Catch ex As Exception
                        If CMessageBox.Show("Error uploading PNRemap" & (i + 1).ToString() & " file: " & ex.Message, "", MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then
                            Continue Do
                        Else
                            GoTo ApplyError_Handle
                        End If
                    End Try
                Loop

                pbValue += 100

                ' LCNRemap is uploaded only for DVB; ATSC uploads nothing here but still advances
                ' pbValue by 100, so later offsets are the same for both standards.
                Select Case OutputSW.Standard
                    Case DTVStream.DTVStandard.DVB
                        Dim lTable() As Byte = LCNRemap(i).CreateTable()
                        Do
                            Try
                                MFR.UploadData(lTable, "/user_flash/mux/slot" & _ParentSlotPanel.BoardLocation & "/LCNRemap" & (i + 1).ToString(), CBack)
                                Exit Do
                            Catch ex As Exception
                                If CMessageBox.Show("Error uploading LCNRemap" & (i + 1).ToString() & " file: " & ex.Message, "", MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = DialogResult.Retry Then
                                    Continue Do
                                Else
                                    GoTo ApplyError_Handle
                                End If
                            End Try
                        Loop

                    Case DTVStream.DTVStandard.ATSC

                End Select

                pbValue += 100
            End If
        Next

        ' Boards other than MUX also get an encoder input remap, uploaded through
        ' UploadEncInputRemap with argument 1.
        If Not _ParentBoardType = BoardType.MUX Then
            UploadEncInputRemap(1)
        End If

        ' TableOut is written to RAM; its disappearance from the board is what ends the polling
        ' loop further down.
        Dim TableOutStream As Byte() = CreateTableOutStream()
        Do
            Try
                MFR.UploadData(TableOutStream, "/tmp/user_ram/mux/slot" & _ParentSlotPanel.BoardLocation & "/TableOut", CBack)
                Exit Do
            Catch ex As Exception
                If CMessageBox.Show("Error uploading TableOut file: " & ex.Message, "", MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                    Continue Do
                Else
                    GoTo ApplyError_Handle
                End If
            End Try
        Loop

        pbValue += 100

        ' If TableOut is present after the upload, pause three seconds before continuing.
        If MFR.FileExists("/tmp/user_ram/mux/slot" & _ParentSlotPanel.BoardLocation & "/TableOut") Then
            Wait(3000)
        End If

        ' The delivery file goes to flash and only for DVB; pbValue still advances for ATSC.
        If OutputSW.Standard = DTVStream.DTVStandard.DVB Then
            Dim stream As Byte() = CreateDeliveryStream()

            Do
                Try
                    MFR.UploadData(stream, "/user_flash/mux/slot" & _ParentSlotPanel.BoardLocation & "/delivery", CBack)
                    Exit Do
                Catch ex As Exception
                    If CMessageBox.Show("Error uploading delivery file: " & ex.Message, "", MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                        Continue Do
                    Else
                        GoTo ApplyError_Handle
                    End If
                End Try
            Loop
        End If

        pbValue += 100

        Dim TsGenericInfoInStream() As Byte = CreateTSGenericInfoInStream()
        Do
            Try
                MFR.UploadData(TsGenericInfoInStream, "/tmp/user_ram/mux/slot" & _ParentSlotPanel.BoardLocation & "/TsGenericInfoIn", CBack)
                Exit Do
            Catch ex As Exception
                If CMessageBox.Show("Error uploading delivery file: " & ex.Message, "", MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                    Continue Do
                Else
                    GoTo ApplyError_Handle
                End If
            End Try
        Loop

        Dim files As String() = New String() {}

        ' Each pass ends at Exit Do unless the user picks Retry; a "[550]" error is swallowed and
        ' leaves files empty, so nothing is deleted below.
        Do
            Try
                files = MFR.ListDirectory("/user_flash/mux/slot" & _ParentSlotPanel.BoardLocation)
            Catch ex As Exception
                If ex.Message.Contains("[550]") = False Then
                    If CMessageBox.Show("Error retrieving list on /user_flash/mux/slot" & _ParentSlotPanel.BoardLocation & ": " & ex.Message, "", MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                        Continue Do
                    Else
                        GoTo ApplyError_Handle
                    End If
                End If
            End Try
            Exit Do
        Loop

        ' The remaining progress comes in fixed steps: 40 here and 10 per input.
        dlgStatus.pBar.Value += 40
        Application.DoEvents()

        ' For inputs that are not good, deletes every flash file whose name ends with the input
        ' number, for example "Remap1", "PNRemap1" and "LCNRemap1" for index 0; delete errors are
        ' ignored.
        For j As Integer = 0 To InputCount - 1
            If CType(TabStrip1.Items(j).Tag, InputTag).GoodInput = False Then
                For Each f As String In files
                    If f.EndsWith((j + 1).ToString()) Then
                        Try
                            MFR.DeleteFile("/user_flash/mux/slot" & _ParentSlotPanel.BoardLocation & "/" & f, True)
                        Catch ex As Exception

                        End Try
                    End If
                Next
            End If

            dlgStatus.pBar.Value += 10
            Application.DoEvents()
        Next

        dlgStatus.pct.Image = Nothing
        dlgStatus.lbl.Text = "Wait while board processing data ..."
        dlgStatus.lbl2.Text = "This process may take some minutes to complete."
        dlgStatus.pBar.Style = ProgressBarStyle.Marquee
        Application.DoEvents()

        ' Polls every three seconds, with no limit on passes, until TableOut is gone; a failed
        ' check ends the apply through the cleanup label.
        Do
            Wait(3000)
            Try
                If MFR.FileExists("/tmp/user_ram/mux/slot" & _ParentSlotPanel.BoardLocation & "/TableOut") = False Then
                    Exit Do
                End If
            Catch ex As Exception
                GoTo ApplyError_Handle
            End Try
        Loop

        ' For DVB only, reads back output info after a one-second pause to set EIT state on the
        ' output stream.
        If OutputSW.Standard = DTVStream.DTVStandard.DVB Then
            dlgStatus.pct.Image = My.Resources.download
            dlgStatus.pBar.Style = ProgressBarStyle.Blocks
            dlgStatus.pBar.Maximum = 100
            dlgStatus.pBar.Value = 0
            dlgStatus.lbl2.Visible = False
            dlgStatus.lbl.Text = "Retrieving TS output info ..."
            Application.DoEvents()

            Wait(1000)

            Dim GenericInfoOut As TSGenericInfoOut = DownloadTSGenericInfoOut(Me.dlgStatus, True)

            ' An item at the given address with the 2 bit of its value set marks EIT present at
            ' 3072 per PMT, so 4 PMTs give 12288. A non-empty list with no such item leaves
            ' EITPresent as it was; only an empty list clears it.
            If GenericInfoOut.Count Then
                For Each item As TSGenericInfoOut.InfoItem In GenericInfoOut
                    If item.Address = 2181060648 AndAlso (item.Value And 2) Then
                        OutputSW.OutputStream.EITPresent = True
                        OutputSW.OutputStream.EITRate = OutputSW.OutputStream.PMTs.Count * 3072
                        OutputSW.Refresh(Nothing)
                    End If
                Next
            Else
                OutputSW.OutputStream.EITPresent = False
            End If
        End If

        dlgStatus.pBar.Value = 100
        Wait(100)

' Reached on success and on every Cancel or No after the memory check; on these paths it is where
' Applying is reset and remote menu acquisition restarted.
ApplyError_Handle:
        dlgStatus.Close()
        Me.Enabled = True
        _ParentSlotPanel.ParentManager.EnableMenu()
        Me.Cursor = Cursors.Default
        Applying = False
        _ParentSlotPanel.ParentManager.Activate()
        _ParentSlotPanel.ParentManager.StartRemoteMenuAcquisition()
    End Sub

    ''' <summary>
    ''' Called by UploadData during each upload; shows the reported percentage on top of the current
    ''' pbValue base.
    ''' </summary>
    Private Sub ApplyCallback(ByVal percentage As Integer)
        dlgStatus.pBar.Value = pbValue + percentage
    End Sub

    ''' <summary>
    ''' Reads TableIn for one input and returns its packets; a missing file ("550") yields an empty
    ''' collection, and other download errors propagate to the caller.
    ''' </summary>
    Private Function DownloadTableIn(ByVal InputIndex As Integer) As DTVStream.Collections.PacketCollection
        Dim ret As New DTVStream.Collections.PacketCollection()
        Dim TableInRawBuffer As Byte() = Array.CreateInstance(GetType(Byte), 0)

        ' The loop body runs once: it returns on an empty buffer, throws on a bad length, or exits
        ' to parsing.
        Do
            Try
                TableInRawBuffer = MFR.DownloadFile("/tmp/user_ram/mux/slot" & _ParentSlotPanel.BoardLocation & "/TableIn" & (InputIndex + 1).ToString())
            Catch ex As Exception
                If ex.Message.Contains("550") = False Then
                    Throw
                End If
            End Try

            If TableInRawBuffer.Length = 0 Then
                Return ret
            ElseIf TableInRawBuffer.Length / 256 <> Int(TableInRawBuffer.Length / 256) Then
                ' A file not yet complete goes to RefreshInputs, which reads it again once silently
                ' and then offers Retry or Cancel.
                Throw New Exception("Bad file header")
            Else
                Exit Do
            End If
        Loop

        ' The file is a sequence of 256-byte records, each holding one 188-byte packet at its
        ' start with the remaining 68 bytes ignored; 512 bytes give two packets.
        For i As Integer = 0 To CInt(TableInRawBuffer.Length / 256) - 1
            Dim PacketBuffer As Byte() = New Byte(187) {}
            Array.Copy(TableInRawBuffer, i * 256, PacketBuffer, 0, 188)

            'changes endianess present in TableIn file'
            For j As Integer = 1 To PacketBuffer.Length - 1 Step 2
                ' Bytes are swapped in pairs (0,1), (2,3) up to (186,187); 188 is even, so every
                ' byte moves, and AB CD becomes CD AB.
                Dim temp As Byte = PacketBuffer(j - 1)
                PacketBuffer(j - 1) = PacketBuffer(j)
                PacketBuffer(j) = temp
            Next

            ret.Add(New DTVStream.Packet(PacketBuffer))
        Next

        Return ret
    End Function

    ''' <summary>
    ''' Returns an 8192-entry array indexed by PID, filled from the PidMeter file, and sets MD5SUM
    ''' to the lowercase hex MD5 of the raw bytes for RefreshInputs' change check. An empty file
    ''' gives all zeros and clears MD5SUM.
    ''' </summary>
    Private Function DownloadPidMeter(ByVal InputIndex As Integer, ByRef MD5SUM As String) As UInt32()
        Dim ret As UInt32() = New UInt32(8191) {}
        Dim PidMeterRaw As Byte() = MFR.DownloadFile("/tmp/user_ram/mux/slot" & _ParentSlotPanel.BoardLocation & "/PidMeter" & (InputIndex + 1).ToString())

        If PidMeterRaw.Length = 0 Then
            For i As Integer = 0 To 8191
                ret(i) = &H0
            Next

            MD5SUM = ""

            Return ret
        End If

        MD5SUM = BitConverter.ToString(MD5.ComputeHash(PidMeterRaw)).Replace("-", "").ToLower()

        ' Records are four bytes; the loop stops at the first record whose fourth byte is below 8,
        ' or after the record at offset 2044, so at most 512 records are read and the data must
        ' reach one of these ends.
        Dim j As Integer = 0
        Do
            If PidMeterRaw(j + 3) < &H8 Then Exit Do

            ' b is an 18-bit count: the first byte is its low byte, the second its middle byte and
            ' the low two bits of the third its top bits.
            Dim b As UInt32 = BigEndianBitConverter.ToUInt32(New Byte() {0,
                                                                          PidMeterRaw(j + 2) And &H3,
                                                                          PidMeterRaw(j + 1),
                                                                          PidMeterRaw(j)}, 0)

            ' PID takes bits 2 to 7 of the third byte as its low six bits and bits 0 to 6 of the
            ' fourth byte as its high seven, so it never exceeds 8191 and always indexes ret.
            Dim PID As UInt16 = BigEndianBitConverter.ToUInt16(New Byte() {(PidMeterRaw(j + 3) And &H7F) >> 2,
                                                                            (PidMeterRaw(j + 2) >> 2) Or ((PidMeterRaw(j + 3) And &H3) << 6)}, 0)

            ' Bytes 21 07 04 08 give b = 0x721 = 1825 and PID = 0x201 = 513, so t = 1825 * 1504 /
            ' 1.825 = 1504000 goes into ret(513); a later record with the same PID overwrites it.
            Dim t As UInt32 = b * 1504 / 1.825

            ret(PID) = t
            j += 4
        Loop While j <= 2044

        Return ret
    End Function

    ''' <summary>
    ''' Loads Remap(InputIndex) from the flash copy of the Remap file.
    ''' </summary>
    Private Sub DownloadRemap(ByVal InputIndex As Integer)
        If MFR.FileExists("/user_flash/mux/slot" & _ParentSlotPanel.BoardLocation & "/Remap" & (InputIndex + 1).ToString()) = False Then
            Remap(InputIndex).Clear() '''in case user move the board from a MUX to an ENC and remap not exists. Old values not must be used.
            Exit Sub
        End If

        Dim ErrorCount As Integer = 0
        Dim ret As Byte()

        ' Downloads at most twice, stopping at the first copy of exactly 16396 bytes; any other
        ' length after two tries throws.
        Do
            ret = MFR.DownloadFile("/user_flash/mux/slot" & _ParentSlotPanel.BoardLocation & "/Remap" & (InputIndex + 1).ToString())

            If ret.Length = 16396 Then
                Exit Do
            End If

            ErrorCount += 1
        Loop While ErrorCount < 2

        If ret.Length <> 16396 Then
            Throw New Exception("Remap" & (InputIndex + 1).ToString() & " file length.")
        End If

        ' After an 8-byte header come 8192 two-byte entries (i from 8 to 16390) and four unread
        ' trailing bytes; entry index is (i - 8) / 2, so i = 10 writes entry 1. The PID combines
        ' the low five bits of the second byte with the first byte, 0x20 in the second byte sets
        ' SITable and 0x40 sets EnablePacketOut.
        For i As Integer = 8 To ret.Length - 6 Step 2
            Remap(InputIndex)(((i - 8) / 2)).PID = MyMath.FormatUInt16((ret(i + 1) And &H1F), ret(i))
            Remap(InputIndex)(((i - 8) / 2)).SITable = (ret(i + 1) And &H20)
            Remap(InputIndex)(((i - 8) / 2)).EnablePacketOut = (ret(i + 1) And &H40)
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds PNRemap(InputIndex) from flash; the list is cleared first, so a missing file
    ''' ("550") leaves it empty, while other errors are rethrown with the same message.
    ''' </summary>
    Private Sub DownloadPNRemap(ByVal InputIndex As Integer)
        PNRemap(InputIndex).Clear()

        Dim PNRemapRaw As Byte()

        Try
            PNRemapRaw = MFR.DownloadFile("/user_flash/mux/slot" & _ParentSlotPanel.BoardLocation & "/PNRemap" & (InputIndex + 1).ToString())
        Catch ex As Exception
            If ex.Message.Contains("550") Then
                Exit Sub
            Else
                Throw New Exception(ex.Message)
            End If
        End Try

        ' Each 4-byte record gives two 16-bit values from bytes 0-1 and 2-3; a trailing partial
        ' record is ignored and an empty file adds nothing.
        For i As Integer = 0 To PNRemapRaw.Length - 4 Step 4
            Dim tmppn As UInt16 = MyMath.FormatUInt16(PNRemapRaw(i), PNRemapRaw(i + 1))
            Dim tmprn As UInt16 = MyMath.FormatUInt16(PNRemapRaw(i + 2), PNRemapRaw(i + 3))
            PNRemap(InputIndex).Add(New PNRemapItem(tmppn, tmprn))
        Next
    End Sub

    ''' <summary>
    ''' Same layout and error rules as DownloadPNRemap, filling LCNRemap(InputIndex) with
    ''' LCNRemapItem pairs.
    ''' </summary>
    Private Sub DownloadLCNRemap(ByVal InputIndex As Integer)
        LCNRemap(InputIndex).Clear()

        Dim LCNRemapRaw As Byte()

        Try
            LCNRemapRaw = MFR.DownloadFile("/user_flash/mux/slot" & _ParentSlotPanel.BoardLocation & "/LCNRemap" & (InputIndex + 1).ToString())
        Catch ex As Exception
            If ex.Message.Contains("550") Then
                Exit Sub
            Else
                Throw New Exception(ex.Message)
            End If
        End Try

        For i As Integer = 0 To LCNRemapRaw.Length - 4 Step 4
            Dim tmppn As UInt16 = MyMath.FormatUInt16(LCNRemapRaw(i), LCNRemapRaw(i + 1))
            Dim tmplcn As UInt16 = MyMath.FormatUInt16(LCNRemapRaw(i + 2), LCNRemapRaw(i + 3))
            LCNRemap(InputIndex).Add(New LCNRemapItem(tmppn, tmplcn))
        Next
    End Sub

End Class
