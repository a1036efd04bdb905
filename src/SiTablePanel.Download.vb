' Loads and stores the panel's SI tables as 188-byte transport stream packets. Save writes the
' generated stream to disk, Open splits a local file into packets, and Download fetches the board
' slot's table data over the frame's FTP session. Download reads either a decimal-per-line
' table.txt (MuxManagerV3) or a CRC-checked binary TableOut, plus a delivery file giving system
' type, original network id and country code. It then rebuilds the shared stream field through
' InputStream and refreshes the controls with SetPanel. Every early return in Download closes the
' status dialog and re-enables the manager menu.
Imports System.IO
Imports MyClasses.DTVStream
Imports MyClasses.DTVStream.Collections
Imports MiveTro.Common
Imports MyClasses

Partial Public Class SiTablePanel : Inherits System.Windows.Forms.UserControl

#Region "Controls"

#End Region

#Region "Class variables"

#End Region

#Region "Class properties"

#End Region

#Region "Private functions"

    ''' <summary>
    ''' Linear search of CountryCodes for the entry whose country equals the combo's selected item;
    ''' returns Nothing when no entry matches or nothing is selected.
    ''' </summary>
    Private Function GetCountryInfo() As CountryInfo
        For Each C As CountryInfo In CountryCodes
            If C.country = cmbCountries.SelectedItem Then
                Return C
            End If
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Picks the id from whichever control belongs to the checked system type. The terrestrial text
    ''' box relies on VB's implicit string-to-UInt16 conversion, so non-numeric or out-of-range text
    ''' throws here.
    ''' </summary>
    Private Function OriginalNetworkId() As UInt16
        If rdbTerrestrial.Checked Then
            Return txtOriginalNetworkIdT.Text
        Else
            Return nudOriginalNetworkIdS.Value
        End If
    End Function

#End Region

#Region "File functions"

    Public Sub Save(ByVal path As String)
        ' Nothing is written when GenerateStream reports failure, so an existing file at path is
        ' left untouched.
        If GenerateStream() Then File.WriteAllBytes(path, stream.Packets.GetBytes)
    End Sub
    Public Sub Open(ByVal path As String)
        Dim rawbytes As Byte() = File.ReadAllBytes(path)
        Dim rawpackets As PacketCollection = New PacketCollection
        ' Precondition: the file is a whole number of 188-byte packets, e.g. 376 bytes gives
        ' chunks at offsets 0 and 188; a shorter trailing chunk makes Array.Copy throw.
        Dim totalnumberofpackets As Integer = rawbytes.Length / 188
        Dim i As Integer

        For i = 0 To rawbytes.Length - 1 Step 188
            Dim temppacket As Byte() = New Byte(187) {}
            Array.Copy(rawbytes, i, temppacket, 0, 188)
            rawpackets.Add(New DTVStream.Packet(temppacket))
        Next

        ' An empty file yields no packets and returns here, leaving the current stream and panel
        ' as they were.
        If rawpackets Is Nothing OrElse rawpackets.Count = 0 Then Exit Sub
        stream.FillFromPackets(rawpackets)
        SetPanel()
    End Sub
    Public Sub Download()
        ' Show status screen.
        Dim status As New dlgStatus
        ' Centres the dialog over the manager window, e.g. Left 100, Width 800 and a 400-wide
        ' dialog gives 100 + (800 - 400) / 2 = 300.
        status.Left = _ParentSlotPanel.ParentManager.Left + (_ParentSlotPanel.ParentManager.Width - status.Width) / 2
        status.Top = _ParentSlotPanel.ParentManager.Top + (_ParentSlotPanel.ParentManager.Height - status.Height) / 2
        status.lbl.Text = "Reading tables data ..."
        status.pct.Visible = True
        status.pBar.Visible = False
        status.pct.Image = My.Resources.download
        status.Show(Me)
        _ParentSlotPanel.ParentManager.DisableMenu()

        Application.DoEvents()

        ' Wait until the mainframe is not refreshing.
        Do
            ' Pumps messages so the UI stays responsive while the mainframe refresh finishes,
            ' keeping the FTP session free for the downloads below.
            Application.DoEvents()
        Loop While _ParentSlotPanel.ParentManager.Refreshing

        ' Read TS from board and parse everything in packets.
        Dim rawpackets As PacketCollection = New DTVStream.Collections.PacketCollection
        Dim slot As Integer = _ParentSlotPanel.BoardLocation

        If _Type = SlotPanel.BoardType.MuxManagerV3 Then
            Try
                _ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DownloadFile("/user_flash/si_table/slot" & slot & "/table.txt", GetAppDataFolder() & "\table.txt", True)
            Catch ex As Exception
                ' FTP reply 550 means the file is unavailable, which is treated as a slot with no
                ' tables: the panel is cleared and still counts as loaded.
                If ex.Message.Contains("[550]") Then
                    Clear()
                    status.Close()
                    _ParentSlotPanel.ParentManager.EnableMenu()
                    _TablesLoaded = True
                    Exit Sub
                Else
                    status.Close()
                    _ParentSlotPanel.ParentManager.EnableMenu()
                    MsgBox("Error downloading table.txt file: " & ex.Message, MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            End Try
            ' The file holds one decimal byte value per LF-separated line, with a trailing ';'
            ' stripped first; CByte throws on any line that is not 0 to 255.
            Dim lines As String() = File.ReadAllText(GetAppDataFolder() & "\table.txt").TrimEnd(";").Split(vbLf)
            Dim content(lines.Length - 1) As Byte

            For i As Integer = 0 To lines.Length - 1
                content(i) = CByte(lines(i))
            Next

            Dim totalnumberofpackets As Integer = lines.Length / 256

            ' Records are 256 lines apart and only the first 188 bytes of each form a packet, e.g.
            ' 512 lines give packets at indexes 0 and 256.
            For i As Integer = 0 To lines.Length - 1 Step 256
                Dim temppacket As Byte() = New Byte(187) {}
                Array.Copy(content, i, temppacket, 0, 188)
                rawpackets.Add(New Packet(temppacket))
            Next

            ' Read origianl network id and country code.
            Try
                Dim contents As Byte() = _ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DownloadStream("/user_flash/si_table/slot" & slot.ToString & "/delivery", True)
                ' Delivery layout: byte 0 equal to 1 selects terrestrial and anything else
                ' satellite, bytes 1 to 2 are the original network id, and bytes 3 to 4, when
                ' present, the country code.
                If contents(0) = 1 Then
                    DeliveryType = DeliveryTypes.Terrestrial
                Else
                    DeliveryType = DeliveryTypes.Satellite
                End If
                OnlyPatOrigNetworkId = MyMath.FormatUInt16(contents(1), contents(2))

                If contents.Length > 4 Then CountryCode = MyMath.FormatUInt16(contents(3), contents(4))

            Catch ex As Exception
                ' Any failure here resets the network id to 0 but keeps the previous DeliveryType
                ' and CountryCode.
                OnlyPatOrigNetworkId = 0
            End Try
        Else
            Dim contents As Byte() = {}

            Try
                contents = _ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DownloadStream("/user_flash/mux/slot" & slot & "/TableOut", True)
            Catch ex As Exception
                ' A 550 reply is not fatal here: contents stays empty and the empty-table branch
                ' below clears the panel.
                If Not ex.Message.Contains("[550]") Then
                    status.Close()
                    _ParentSlotPanel.ParentManager.EnableMenu()
                    MsgBox("Error downloading TableOut file: " & ex.Message, MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            End Try

            Try
                Dim DELIVERY As Byte() = _ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DownloadStream("/user_flash/mux/slot" & slot.ToString & "/delivery", True)

                If DELIVERY(0) = 1 Then
                    DeliveryType = DeliveryTypes.Terrestrial
                Else
                    DeliveryType = DeliveryTypes.Satellite
                End If
                OnlyPatOrigNetworkId = MyMath.FormatUInt16(DELIVERY(1), DELIVERY(2))

                If DELIVERY.Length > 4 Then CountryCode = MyMath.FormatUInt16(DELIVERY(3), DELIVERY(4))
            Catch ex As Exception
                ' A missing delivery file or a non-file path only zeroes the network id; any other
                ' error aborts the download.
                If ex.Message.Contains("550") OrElse ex.Message.Contains("not a plain file") Then OnlyPatOrigNetworkId = 0 Else status.Close() : _ParentSlotPanel.ParentManager.EnableMenu() : MsgBox("Error downloading delivery file: " & ex.Message, MsgBoxStyle.Exclamation) : Exit Sub
            End Try

            If contents.Length = 0 Then
                Clear()
                status.Close()
                _ParentSlotPanel.ParentManager.EnableMenu()
                _TablesLoaded = True
                Exit Sub
            End If

            ' Separate data from the CRC.
            Dim ContentsWithoutCRC(contents.Length - 5) As Byte
            ' The last four bytes are the CRC32 of everything before them; VB's upper bound Length
            ' - 5 gives an array of Length - 4 bytes.
            Array.ConstrainedCopy(contents, 0, ContentsWithoutCRC, 0, contents.Length - 4)
            Dim ExtractedCRC(3) As Byte
            Array.ConstrainedCopy(contents, contents.Length - 4, ExtractedCRC, 0, 4)

            ' Compare the extracted CRC with recalculated CRC for verification.
            Dim RecalculatedCRC As Byte() = PacketCollection.GetCRC32(ContentsWithoutCRC)
            ' Any single differing CRC byte rejects the whole file before any packet is parsed.
            For i As Byte = 0 To 3
                If RecalculatedCRC(i) <> ExtractedCRC(i) Then
                    status.Close()
                    _ParentSlotPanel.ParentManager.EnableMenu()
                    MsgBox("Error downloading TableOut file: CRC does not match.", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            Next

            ' Separate packets.
            For i As Integer = 8 To contents.Length - 5 Step 256
                Dim temppacket As Byte() = New Byte(187) {}
                Array.Copy(contents, i, temppacket, 0, 188)
                rawpackets.Add(New Packet(temppacket))
            Next
        End If

        If Not rawpackets Is Nothing Then

            ' No packets means the panel is cleared, but _TablesLoaded is left as it was.
            If rawpackets.Count = 0 Then
                Clear()
                status.Close()
                _ParentSlotPanel.ParentManager.EnableMenu()
                Exit Sub
            End If

            ' Only take tables and skip everything else. Delete jibberish packets at the end of the file (MUX bug).
            If _Type = SlotPanel.BoardType.MuxManagerV3 Then
                If rawpackets.Count > 12 Then
                    ' Removes from the end backwards so the indexes still to be removed stay
                    ' valid, keeping only packets 0 to 11.
                    For index As Integer = rawpackets.Count - 1 To 12 Step -1
                        rawpackets.RemoveAt(index)
                    Next
                End If
            End If

            ' Download mux firmware version.
            If _Type <> SlotPanel.BoardType.MuxManagerV3 Then
                Try
                Dim content As Byte() = _ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DownloadStream("/mnt/slot" & _ParentSlotPanel.BoardLocation & "/version", True)
                Dim str As String = ""
                For Each b As Byte In content
                    str &= Chr(b)
                Next
                Dim lines As String() = str.Split(vbLf)
                Dim version As String
                Dim i As Integer = lines.Length - 1
                Do
                    ' Takes the last non-empty line. If every line is empty the index falls below
                    ' zero and the catch below yields 0.0.
                    version = lines(i) : If version.Length > 0 Then Exit Do
                    i -= 1
                Loop
                ' The first space-separated token loses its first four characters and underscores
                ' become dots, e.g. "abcd1_2 x" gives "1.2".
                MuxManagerVersion = New FirmwareRevision(version.Split(" ")(0).Substring(4).Replace("_", "."))
                Catch ex As Exception
                    ' As on the multiplexing page, an unreadable version counts as 0.0.
                    MuxManagerVersion = New FirmwareRevision("0.0")
                End Try
            End If

            ' Generate stream for the panel.
            stream.Clear()
            Dim Input As New InputStream
            Input.Set(rawpackets, True)
            ' The exported stream replaces the stream field, so SetPanel and later GenerateStream
            ' calls work on the downloaded tables.
            stream = Input.ExportTablesToOutputDVBStream()

            ' The delivery file's system type stands until the NIT read below sets one.
            If DeliveryType = DeliveryTypes.Satellite Then rdbSatellite.Checked = True Else rdbTerrestrial.Checked = True
            ' Update the panel to reflect the new stream.
            Try
                SetPanel()
            Catch ex As Exception
                ' A SetPanel failure is only reported; the download still completes and marks the
                ' tables loaded.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try

            ' Change defaults.
            If _Type = SlotPanel.BoardType.PST Then
                ' On PST boards only the NIT stays selected after a download.
                chkSDT.Checked = False
                chkPAT.Checked = False
                chkNIT.Checked = True
            End If

            status.Close()
            _ParentSlotPanel.ParentManager.EnableMenu()
            _TablesLoaded = True

        End If
    End Sub
    ''' <summary>
    ''' Empties the shared stream and refreshes the controls from it; Download uses this when the
    ''' slot holds no tables.
    ''' </summary>
    Public Sub Clear()
        stream.Clear()
        SetPanel()
    End Sub

#End Region

End Class
