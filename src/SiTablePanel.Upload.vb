' Builds the SI table image for one board slot from stream.Packets and sends it to the mainframe
' over FTP and Telnet, choosing one of two formats by board type. SEE, IDS, REG and UDP boards get
' a text file of decimal byte values, one per line in 256-line slots. It is uploaded to /tmp,
' moved into the slot's flash directory with a Telnet mv, flagged with a table_changed file and
' followed by a five-byte delivery file. Other boards get a binary TableOut image with an 8-byte
' header, one 256-byte slot per packet carrying a repetition time, and a trailing CRC32. That
' image is followed by the delivery file and, for AMX on MuxManager 1.26 or later, a
' TsGenericInfoIn file. Most upload failures show a message box and end the method, so later files
' are not sent.
Imports MyClasses

Partial Public Class SiTablePanel
    Inherits System.Windows.Forms.UserControl

    Public Enum DeliveryTypes
        Undefined
        Terrestrial
        Satellite
    End Enum

    Private Structure RegionCode
        Dim Region As String
        Dim Minimum As UInt16
        Dim Maximum As UInt16
    End Structure

    ''' <summary>
    ''' Country data returned by GetCountryInfo: code fills bytes 3-4 of each delivery file, and the
    ''' two offsets are BCD-encoded into the TOT packet's slot.
    ''' </summary>
    Public Structure CountryInfo
        Public country As String
        Public code As UInt16
        Public A3 As String
        Public WinterOffset As TimeSpan
        Public SummerOffset As TimeSpan
    End Structure

    ''' <summary>
    ''' Reads the radio buttons and numeric controls directly, pumps messages with
    ''' Application.DoEvents and blocks with Thread.Sleep, so it is meant to be called from the
    ''' form's UI thread.
    ''' </summary>
    Public Sub Upload()

        Dim NetworkId As UInt16
        Dim TransportStreamId As UInt16

        If rdbTerrestrial.Checked Then
            cmbCountries.SelectedItem.ToString()
            ' CType from text throws for non-numeric text or values outside 0-65535, before
            ' anything is uploaded.
            NetworkId = CType(txtOriginalNetworkIdT.Text, UInt16)
            TransportStreamId = nudTransportStreamIdT.Value
        Else
            NetworkId = nudOriginalNetworkIdS.Value
            TransportStreamId = nudTransportStreamIdS.Value
        End If

        Dim mfr2 = ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame
        Select Case _Type
            Case SlotPanel.BoardType.SEE, SlotPanel.BoardType.IDS, SlotPanel.BoardType.REG, SlotPanel.BoardType.UDP 'If parent is a deco, enter here
                ' The removal changes the shared stream itself and keeps packets 0 to 11. Twelve
                ' packets fit the 4096-line file, since the last line used is 11*256+187 = 3003.
                If stream.Packets.Count > 12 Then 'First remove the all the packet related to the EIT uploaded from MuxManager
                    For i As Integer = stream.Packets.Count - 1 To 12 Step -1
                        stream.Packets.RemoveAt(i)
                    Next
                End If
                ' Sixteen 256-line slots holding one decimal byte value per line.
                Dim data(4095) As String 'Create array to store table data

                For i As Integer = 0 To 4094 'build stuffing/padding bytes to write to text file

                    ' The tests detect i mod 256 being 0, 1, 2 or 3, so each slot starts with 71,
                    ' 31, 255, 16 and is padded with 255; for example i=257 fails the first test,
                    ' passes the second and gets 31.
                    If i / 256 = Int(i / 256) Then
                        data(i) = ("71" & vbLf)
                    ElseIf (i - 1) / 256 = Int((i - 1) / 256) Then
                        data(i) = ("31" & vbLf)
                    ElseIf (i - 2) / 256 = Int((i - 2) / 256) Then
                        data(i) = ("255" & vbLf)
                    ElseIf (i - 3) / 256 = Int((i - 3) / 256) Then
                        data(i) = ("16" & vbLf)
                    Else
                        data(i) = ("255" & vbLf)
                    End If
                Next
                ' The loop stops at 4094, so this entry, the only one without a line feed, ends
                ' the file.
                data(4095) = "255;" 'Last value contains special character

                If stream.Packets IsNot Nothing AndAlso stream.Packets.Count > 0 Then
                    For packetCount As Integer = 0 To stream.Packets.Count - 1
                        For byteCount As Integer = 0 To stream.Packets(packetCount).GetBytes.Length - 1
                            ' Packet n overwrites lines n*256 onward with its bytes, so lines past
                            ' a packet's length in its slot keep the 255 padding.
                            data(packetCount * 256 + byteCount) = stream.Packets(packetCount).Byte(byteCount).ToString() & vbLf
                        Next
                    Next
                End If

                Dim dataAsString As String = "" 'Convert arry to string
                For Each row As String In data
                    dataAsString = dataAsString & row
                Next

                'ftp file to temporary directory then move temporary file to si_table/slot X directory.
                Try
                    ' ASCII encoding is enough because every entry is digits, a line feed or the
                    ' final semicolon.
                    mfr2.Mfr2Compatibility.FTP.PrimarySession.UploadStream(System.Text.Encoding.ASCII.GetBytes(dataAsString), "/tmp/table.txt", True)
                Catch ex As Exception
                    MsgBox("Error while uploading table.txt file: " & ex.Message, MsgBoxStyle.Exclamation)
                    Exit Sub
                End Try

                If Not mfr2.Mfr2Compatibility.Telnet.PrimarySession.Connected Then
                    Try
                        mfr2.Mfr2Compatibility.Telnet.PrimarySession.Connect("root", Common.Mfr2SyremexPassword)
                    Catch ex As Exception
                        MsgBox("Error opening session: " & ex.Message, MsgBoxStyle.Exclamation)
                        Exit Sub
                    End Try
                End If

                ' WriteAsync returns before the mv finishes. The loop keeps the UI responsive
                ' while polling the completion flag and error text, and only a non-empty error
                ' message aborts.
                mfr2.Mfr2Compatibility.Telnet.PrimarySession.WriteAsync("mv /tmp/table.txt " & "/user_flash/si_table/slot" & CInt(ParentSlotPanel.BoardLocation) & "/table.txt", 5000)
                Do
                    Application.DoEvents()
                Loop Until mfr2.Mfr2Compatibility.Telnet.PrimarySession.AsyncComplete = True OrElse mfr2.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0
                If mfr2.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage.Length > 0 Then
                    MsgBox("Error moving table.txt file: " & mfr2.Mfr2Compatibility.Telnet.PrimarySession.AsyncErrorMessage, MsgBoxStyle.Exclamation)
                    Exit Sub
                End If

                Try
                    ' By now the mv has succeeded, so an exception from rm or Disconnect is
                    ' ignored; if rm throws, Disconnect is skipped.
                    mfr2.Mfr2Compatibility.Telnet.PrimarySession.Write("rm /tmp/table.txt", 5000)
                    mfr2.Mfr2Compatibility.Telnet.PrimarySession.Disconnect()
                Catch ex As Exception
                End Try

                Try
                    ' New Byte(0) {} is a one-byte array holding 0, so the flag file contains a
                    ' single zero byte rather than nothing.
                    ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UploadStream(New Byte(0) {}, "/tmp/user_ram/si_table/table" & CInt(ParentSlotPanel.BoardLocation) & "_changed.txt", True) 'upload blank file so table is loaded to muxmanager if loading file from png file
                Catch ex As Exception
                    MsgBox("Error while uploading table_changed.txt file: " & ex.Message, MsgBoxStyle.Exclamation)
                    Exit Sub
                End Try

                ' Delivery layout: byte 0 is 1 for terrestrial and 0 otherwise. Bytes 1-2 hold the
                ' network ID and bytes 3-4 the country code, each split by GetBytesFromUInt16 with
                ' True then False.
                Dim data1(4) As Byte
                If rdbTerrestrial.Checked Then data1(0) = 1
                ' GetCountryInfo is called for satellite delivery too, so bytes 3-4 are filled in
                ' either case.
                Dim ctryinfo As CountryInfo = GetCountryInfo()
                data1(1) = NetworkId.GetBytesFromUInt16(True)
                data1(2) = NetworkId.GetBytesFromUInt16(False)
                data1(3) = ctryinfo.code.GetBytesFromUInt16(True)
                data1(4) = ctryinfo.code.GetBytesFromUInt16(False)

                Try
                    ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UploadStream(data1, "/user_flash/si_table/slot" & CInt(ParentSlotPanel.BoardLocation) & "/delivery", True)
                Catch ex As Exception
                    MsgBox("Error while uploading delivery file: " & ex.Message, MsgBoxStyle.Exclamation)
                    Exit Sub
                End Try

                Try 'delete TableData.txt
                    ' This runs last and any exception is swallowed, so the method ends normally
                    ' even if the check or delete fails.
                    If mfr2.Mfr2Compatibility.FTP.PrimarySession.FileExists("/user_flash/si_table/slot" & CInt(ParentSlotPanel.BoardLocation) & "/TableData.txt") Then
                        mfr2.Mfr2Compatibility.FTP.PrimarySession.DeleteFile("/user_flash/si_table/slot" & CInt(ParentSlotPanel.BoardLocation) & "/TableData.txt", True)
                    End If
                Catch ex As Exception
                End Try
            Case Else
                ' Binary image: an 8-byte header (4-byte address, then the 4-byte length of
                ' everything after the header), followed by 256-byte slots.
                Dim TableOut() As Byte = Array.CreateInstance(GetType(Byte), 0)
                If stream.Packets.Count = 0 Then
                    ' With no packets the image holds 128 slots: 128*256+8 = 32776 bytes.
                    Array.Resize(TableOut, 32776)
                Else
                    ' For example, 3 packets give 3*256+8 = 776 bytes.
                    Array.Resize(TableOut, (stream.Packets.Count * 256) + 8)
                End If
                ' AMX on MuxManager 1.26 or later gets one extra leading 256-byte slot. It is
                ' added before the length is written, so 3 packets give 1032 bytes and a length
                ' field of 1024.
                If _Type = SlotPanel.BoardType.AMX AndAlso MuxManagerVersion.IsGreaterOrEqualsTo("1.26") Then
                    Array.Resize(TableOut, TableOut.Length + 256)
                    TableOut(0) = ADDRESS_NEW.GetBytesFromUInt32(0)
                    TableOut(1) = ADDRESS_NEW.GetBytesFromUInt32(1)
                    TableOut(2) = ADDRESS_NEW.GetBytesFromUInt32(2)
                    TableOut(3) = ADDRESS_NEW.GetBytesFromUInt32(3)
                Else
                    TableOut(0) = ADDRESS_OLD.GetBytesFromUInt32(0)
                    TableOut(1) = ADDRESS_OLD.GetBytesFromUInt32(1)
                    TableOut(2) = ADDRESS_OLD.GetBytesFromUInt32(2)
                    TableOut(3) = ADDRESS_OLD.GetBytesFromUInt32(3)
                End If
                ' The CRC appended later is not counted in this length.
                TableOut(4) = CType(TableOut.Length - 8, UInt32).GetBytesFromUInt32(0) 'XPT expect Little Endian
                TableOut(5) = CType(TableOut.Length - 8, UInt32).GetBytesFromUInt32(1) 'XPT expect Little Endian
                TableOut(6) = CType(TableOut.Length - 8, UInt32).GetBytesFromUInt32(2) 'XPT expect Little Endian
                TableOut(7) = CType(TableOut.Length - 8, UInt32).GetBytesFromUInt32(3) 'XPT expect Little Endian
                For i As Integer = 8 To TableOut.Length - 1
                    TableOut(i) = &HFF
                Next
                If stream.Packets.Count = 0 Then
                    ' Stepping 256 from 8 lands on each slot start. j+3 always stays inside the
                    ' array because the length minus 8 is a multiple of 256; for AMX 1.26+ with no
                    ' packets this writes 129 slot headers.
                    For j As Integer = 8 To TableOut.Length - 1 Step 256
                        TableOut(j) = 71
                        TableOut(j + 1) = 31
                        TableOut(j + 2) = 255
                        TableOut(j + 3) = 16
                    Next
                Else
                    ' gap is subtracted from every repetition time before it is scaled by
                    ' 27000000/32768 into a 16-bit value.
                    Dim gap As Single = 0.05
                    Dim nextOffset As UInt32
                    If _Type = SlotPanel.BoardType.AMX AndAlso MuxManagerVersion.IsGreaterOrEqualsTo("1.26") Then
                        ' The leading slot gets a fixed 20 s value at byte 196, which is offset
                        ' 188 of that slot, the same place every packet slot keeps its time:
                        ' 19.95*27000000/32768 = 16438.3, and CUShort gives 16438.
                        Array.Copy(BitConverter.GetBytes(CUShort(((20.0 - gap) * 27 * 1000000) / 32768)), 0, TableOut, 196, 2)
                        ' Packets start after the header and the reserved slot.
                        nextOffset = 256 + 8
                    Else
                        nextOffset = 8
                    End If
                    For Each packet As MyClasses.DTVStream.Packet In stream.Packets
                        ' Only 188 bytes are copied per packet. The remaining 68 bytes of the slot
                        ' hold the time value and TOT offsets, or stay 0xFF.
                        Array.Copy(packet.GetBytes, 0, TableOut, nextOffset, 188)
                        ' timeStamp has no initializer, so VB keeps its value across loop
                        ' iterations, and a packet matching none of the tests reuses the previous
                        ' packet's time.
                        Dim timeStamp As Single
                        If MyClasses.DTVStream.Packet.IsFirstPacketOfPAT(packet) = True Then
                            timeStamp = RepetitionRates.PAT
                        ElseIf MyClasses.DTVStream.Packet.IsFirstPacketOfPMT(packet) = True Then
                            timeStamp = RepetitionRates.PMT
                        ElseIf MyClasses.DTVStream.Packet.IsFirstPacketOfCAT(packet) = True Then
                            timeStamp = RepetitionRates.CAT
                        ElseIf MyClasses.DTVStream.Packet.IsFirstPacketOfNITActual(packet) = True Then
                            timeStamp = RepetitionRates.NIT
                        ElseIf MyClasses.DTVStream.Packet.IsFirstPacketOfSDTActual(packet) = True Then
                            timeStamp = RepetitionRates.SDT
                        ElseIf MyClasses.DTVStream.Packet.IsFirstPacketOfEITActualPF(packet) = True Then
                            timeStamp = RepetitionRates.EIT_PF
                        ElseIf MyClasses.DTVStream.Packet.IsFirstPacketOfEITActualSchedule(packet) = True Then
                            timeStamp = RepetitionRates.EIT_SCHEDULE
                        ElseIf MyClasses.DTVStream.Packet.IsFirstPacketOfTOT(packet) = True Then
                            ' TOT gets a 10 s time, and its slot also carries the country's winter
                            ' and summer offsets in bytes 192-195; bytes 190-191 stay 0xFF.
                            timeStamp = 10.0
                            Dim ctryinfo As CountryInfo = GetCountryInfo()
                            'Local time offset
                            Dim WinterOffsetHours As Integer = ctryinfo.WinterOffset.Hours
                            Dim WinterOffsetMinutes As Integer = ctryinfo.WinterOffset.Minutes
                            ' The sign is dropped: a TimeSpan of -3:30 gives Hours -3 and Minutes
                            ' -30, which are stored as 3 and 30.
                            If WinterOffsetHours < 0 Then WinterOffsetHours = 0 - WinterOffsetHours
                            If WinterOffsetMinutes < 0 Then WinterOffsetMinutes = 0 - WinterOffsetMinutes
                            ' Only the first byte returned by ToBCDbytes is kept for each field.
                            TableOut(nextOffset + 192) = MyMath.ToBCDbytes(WinterOffsetHours, 2)(0)
                            TableOut(nextOffset + 193) = MyMath.ToBCDbytes(WinterOffsetMinutes, 2)(0)
                            'Daily saving time offset
                            Dim SummerOffsetHours As Integer = ctryinfo.SummerOffset.Hours
                            Dim SummerOffsetMinutes As Integer = ctryinfo.SummerOffset.Minutes
                            If SummerOffsetHours < 0 Then SummerOffsetHours = 0 - SummerOffsetHours
                            If SummerOffsetMinutes < 0 Then SummerOffsetMinutes = 0 - SummerOffsetMinutes
                            TableOut(nextOffset + 194) = MyMath.ToBCDbytes(SummerOffsetHours, 2)(0)
                            TableOut(nextOffset + 195) = MyMath.ToBCDbytes(SummerOffsetMinutes, 2)(0)
                        End If
                        ' Bytes 188-189 of the slot get the 16-bit value in BitConverter's byte
                        ' order. For TOT, (10-0.05)*27000000/32768 = 8198.55 rounds to 8199. Times
                        ' above about 79.58 s exceed UInt16, and CUShort throws.
                        Array.Copy(BitConverter.GetBytes(CUShort(Math.Round(((timeStamp - gap) * 27 * 1000000) / 32768))), 0, TableOut, nextOffset + 188, 2)
                        nextOffset = nextOffset + 256
                    Next
                End If


                ' The CRC covers the header and all slots, and it is appended after them.
                Dim CRC32 As Byte() = MyClasses.DTVStream.Collections.PacketCollection.GetCRC32(TableOut)
                Array.Resize(TableOut, TableOut.Length + 4)
                Array.Copy(CRC32, 0, TableOut, TableOut.Length - 4, 4)

                Dim FileName As String = "/tmp/user_ram/mux/slot" & CInt(ParentSlotPanel.BoardLocation) & "/TableOut"
                Try
                    mfr2.Mfr2Compatibility.FTP.PrimarySession.UploadStream(TableOut, FileName, True)
                Catch ex As Exception
                    MsgBox("Error while uploading TableOut file: " & ex.Message, MsgBoxStyle.Exclamation)
                    Exit Sub
                End Try
                If mfr2.Mfr2Compatibility.FTP.PrimarySession.FileExists(FileName) Then
                    ' Blocks the UI thread for 3 s. The wait is skipped if the file is not found
                    ' right after the upload.
                    Threading.Thread.Sleep(3000) 'wait for MuxManager to load the table
                End If

                'Upload delivery file
                Dim Data(4) As Byte
                If rdbTerrestrial.Checked Then Data(0) = 1
                ' Unlike the first branch, this delivery file uses OriginalNetworkId() instead of
                ' the NetworkId read above. Its upload has no Try, so an FTP error here reaches
                ' the caller.
                Data(1) = OriginalNetworkId().GetBytesFromUInt16(True) 'Original Network ID
                Data(2) = OriginalNetworkId().GetBytesFromUInt16(False) 'Original Network ID
                Data(3) = GetCountryInfo().code.GetBytesFromUInt16(True)
                Data(4) = GetCountryInfo().code.GetBytesFromUInt16(False)
                mfr2.Mfr2Compatibility.FTP.PrimarySession.UploadStream(Data, "/user_flash/mux/slot" & CInt(ParentSlotPanel.BoardLocation) & "/delivery", True)
                If _Type = SlotPanel.BoardType.AMX AndAlso MuxManagerVersion.IsGreaterOrEqualsTo("1.26") Then
                    ' Two 8-byte records, each a 4-byte constant followed by a 16-bit value and
                    ' two zero bytes. The transport stream ID goes in bytes 4-5 and the original
                    ' network ID in bytes 12-13.
                    Dim TsGenericInfoIn(15) As Byte
                    Array.Copy(BitConverter.GetBytes(-2113906083), TsGenericInfoIn, 4)
                    Dim Bytes As Byte() = BitConverter.GetBytes(TransportStreamId)
                    TsGenericInfoIn(4) = Bytes(0)
                    TsGenericInfoIn(5) = Bytes(1)
                    TsGenericInfoIn(6) = 0
                    TsGenericInfoIn(7) = 0
                    Array.Copy(BitConverter.GetBytes(-2113906082), 0, TsGenericInfoIn, 8, 4)
                    Bytes = BitConverter.GetBytes(OriginalNetworkId())
                    TsGenericInfoIn(12) = Bytes(0)
                    TsGenericInfoIn(13) = Bytes(1)
                    TsGenericInfoIn(14) = 0
                    TsGenericInfoIn(15) = 0
                    Try
                        mfr2.Mfr2Compatibility.FTP.PrimarySession.UploadStream(TsGenericInfoIn, "/tmp/user_ram/mux/slot" & CInt(ParentSlotPanel.BoardLocation) & "/TsGenericInfoIn", True)
                    Catch ex As Exception
                        MsgBox("Error while uploading TsGenericInfoIn file: " & ex.Message, MsgBoxStyle.Exclamation)
                        Exit Sub
                    End Try
                End If
        End Select
    End Sub

End Class
