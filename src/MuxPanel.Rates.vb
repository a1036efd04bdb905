' Part of MuxPanel that reads the mux board's output table and delivery settings from the unit's
' flash, fetches the generic output-stream info with optional retries, and turns the output
' stream's programs into rate rows and pie-chart slices. DownloadTableOut checks a trailing CRC
' before rebuilding TableOut packet by packet, and reads delivery type, network id and country
' code from a separate file. RefreshRates re-posts itself so its body runs on the UI thread, reads
' the output rate from txtOutputRate, keeps pie slots 0 and 1 (stuffing and PSI/SI) across calls
' and rebuilds everything after them. SetMaxRates reads the same text box and only warns when the
' programs need more than the output rate.
Imports System.Linq
Imports System.Net.Sockets
Imports System.Text
Imports MyClasses
Imports MyClasses.DTVStream
Imports MyClasses.Metadata
Imports MyClasses.SnmpManager
Imports Nexus
Imports Renci.SshNet
Imports ZForge.Utils.ZLibNet

Partial Public Class MuxPanel
  Inherits UserControl

#Region "Fields"

#End Region

#Region "Private methods"

  ''' <summary>
  ''' Downloads The TableOut file.
  ''' </summary>
  Private Sub DownloadTableOut()

    Dim fileContent As Byte() = Array.CreateInstance(GetType(Byte), 0)
    Try
      ' An error whose message contains "550" clears TableOut and returns before the delivery file
      ' is read. Any other error is rethrown as a new Exception carrying only the message.
      fileContent = MFR.DownloadFile("/user_flash/mux/slot" & _ParentSlotPanel.BoardLocation & "/TableOut")
    Catch ex As Exception
      If ex.Message.Contains("550") Then
        TableOut.Clear()
        Exit Sub
      Else
        Throw New Exception(ex.Message)
      End If
    End Try

    Dim ret As Byte() = Array.CreateInstance(GetType(Byte), 0)
    Try
      ' A "550" error here sets OnlyPatOrigNetworkId to 0 and leaves ret empty, so DeliveryType
      ' falls to Undefined below.
      ret = MFR.DownloadFile("/user_flash/mux/slot" & _ParentSlotPanel.BoardLocation & "/delivery")
    Catch ex As Exception
      If ex.Message.Contains("550") Then
        OnlyPatOrigNetworkId = 0
      Else
        Throw New Exception(ex.Message)
      End If
    End Try
    If ret.Length <> 0 Then
      ' Byte 0 equal to 1 means Terrestrial and any other value means Satellite. Bytes 1 and 2
      ' form the network id, and bytes 3 and 4 form the country code only when the file holds more
      ' than four bytes.
      If ret(0) = 1 Then
        DeliveryType = MuxDeliveryType.Terrestrial
      Else
        DeliveryType = MuxDeliveryType.Satellite
      End If
      OnlyPatOrigNetworkId = MyMath.FormatUInt16(ret(1), ret(2))
      If ret.Length > 4 Then
        CountryCode = MyMath.FormatUInt16(ret(3), ret(4))
      End If
    Else
      DeliveryType = MuxDeliveryType.Undefined
    End If



    ' The last four bytes are the stored CRC and the rest is the checked data. For example, a
    ' 1000-byte file gives 996 data bytes at 0 to 995 and a CRC at 996 to 999.
    Dim FileDataLen As Byte() = New Byte(fileContent.Length - 5) {}
    Array.ConstrainedCopy(fileContent, 0, FileDataLen, 0, fileContent.Length - 4)
    Dim FileCRC As Byte() = New Byte(3) {}
    Array.ConstrainedCopy(fileContent, fileContent.Length - 4, FileCRC, 0, 4)

    Dim CalculatedCRC As Byte() = DTVStream.Collections.PacketCollection.GetCRC32(FileDataLen)

    ' All four bytes must match. Any mismatch throws before TableOut is cleared, so the old table
    ' survives a corrupt download.
    For i As Byte = 0 To 3
      If CalculatedCRC(i) <> FileCRC(i) Then
        Throw New Exception("CRC of TableOut file does not match.")
      End If
    Next

    TableOut.Clear()
    Try
      ' Records are 256 bytes apart starting at offset 8, and each gives one 188-byte packet, so
      ' reads start at 8, 264, 520 and so on. An exception from a copy stops the loop silently and
      ' keeps the packets already added.
      For i = 8 To fileContent.Length - 5 Step 256
        Dim b(187) As Byte
        Array.Copy(fileContent, i, b, 0, 188)
        TableOut.Add(New DTVStream.Packet(b))
      Next
    Catch ex As Exception
    End Try

  End Sub

  ''' <summary>
  ''' Downloads the TSGenericInfoOut file from the unit and converts it to an another object.
  ''' </summary>
  Private Function DownloadTSGenericInfoOut(ByVal dlgStatus As dlgStatus, ByVal retry As Boolean) As TSGenericInfoOut
    Dim count As Byte = 1
    ' count is decremented before each attempt, so retry gives five attempts and no retry gives
    ' one. There is a one-second wait after every failure, the last one included.
    If retry Then count = 5
    Do
      count -= 1
      Try
        Dim CompressedFile() As Byte = MFR.DownloadFile("/tmp/user_ram/mux/slot" & _ParentSlotPanel.BoardLocation & "/TsGenericInfoOut", New MyClasses.Mainframe.AsyncProgress(AddressOf DownloadTSGenericInfoOutCallback), Me)
        Return New TSGenericInfoOut(CompressedFile)
      Catch ex As Exception
        ' If an error occur retry 4 times (thus making it 5 attempts in total), unless retry was set to False
        mdlWait.Wait(1000)
      End Try
    Loop While count > 0
    ' When every attempt fails, the caller gets an object built from an empty array instead of an
    ' exception.
    Return New TSGenericInfoOut(New Byte() {})
  End Function

  Private Sub DownloadTSGenericInfoOutCallback(ByVal percentage As Integer)
    ' Progress is written to the dlgStatus field's bar, not to the parameter of
    ' DownloadTSGenericInfoOut.
    Me.dlgStatus.pBar.Value = percentage
  End Sub

  Private Sub RefreshRates()
    If Me.InvokeRequired Then
      Me.BeginInvoke(New RefreshRatesDelegate(AddressOf RefreshRates))
      Exit Sub
    End If
    OutRatesCtrl1.AddTotRateItem()
    ' Slots 0 and 1 are created once and only their weights change later. The loop below removes
    ' every slot from index 2 up.
    If PieChart1.Items.Count = 0 Then
      PieChart1.Items.Add(New Nexus.Windows.Forms.PieChartItem(0, Color.Gray, "", "Stuffing"))
      PieChart1.Items.Add(New Nexus.Windows.Forms.PieChartItem(0, Color.Yellow, "", "PSI/SI"))
    End If
    ' The last five characters of the text are dropped before conversion, so a 12-character text
    ' converts its first 7.
    Dim OutputRate As Decimal = MyMath.CDecimal(txtOutputRate.Text.Substring(0, txtOutputRate.Text.Length - 5))
    PieChart1.BeginModification()
    For i = PieChart1.Items.Count - 1 To 2 Step -1
      PieChart1.Items.RemoveAt(i)
    Next
    OutRatesCtrl1.BeginUpdate()
    OutRatesCtrl1.Clear()
    Dim TotBitRate As Decimal = 0
    Dim Counter As Integer = 0
    Dim ListPID As New List(Of KeyValuePair(Of UInt16, String))
    If OutputSW.Nodes.Count > 0 Then
      For Each pPMT As DTVStream.MPEGTables.PMT In OutputSW.OutputStream.PMTs
        Dim PMTPayload As Decimal = 0
        Dim ProgNumber As UInt16 = pPMT.ProgramNumber
        Dim PMTPID As UInt16 = pPMT.PID
        Dim pid As String = Nothing
        If pPMT.Tag IsNot Nothing Then
          If pPMT.Tag.From IsNot Nothing Then pid = pPMT.Tag.From
        End If
        PMTPayload = OutputSW.GetProgramPayLoad(ProgNumber, PMTPID, pid)
        ' Colors cycle and wrap to index 0 after the last one. With three colors, programs get 0,
        ' 1, 2, 0.
        Dim color As Color = Colors(Counter)
        If Counter < Colors.Length - 1 Then
          Counter += 1
        Else
          Counter = 0
        End If
        ' Add entries in the Out rate control.
        Dim Item As New OutRatesCtrl.OutRate
        Item.Color = color
        If pPMT.Tag IsNot Nothing AndAlso pPMT.Tag.ServiceName IsNot Nothing AndAlso pPMT.Tag.ServiceName.Length > 0 Then
          Item.Label = pPMT.Tag.ServiceName
        Else
          Item.Label = "Prog. " & ProgNumber
        End If
        Item.Anchor = AnchorStyles.Top
        Item.Rate = PMTPayload
        ' Item.Rate takes the full program payload here, before shared PIDs are subtracted below.
        Item.Percentage = Math.Round((PMTPayload / OutputRate) * 100, 1)
        Item.Tag = pPMT
        OutRatesCtrl1.Add(Item)
        ' sum of common PIDs.
        For Each progDefinition As DTVStream.MPEGTables.PMT.ProgramDefinition In pPMT.ProgramDefinitions
          Dim tmpPid As UInt16 = progDefinition.ElementaryPID
          Dim From As String = Nothing
          If progDefinition.Tag IsNot Nothing AndAlso progDefinition.Tag.From IsNot Nothing Then
            From = progDefinition.Tag.From
          ElseIf pPMT.Tag IsNot Nothing AndAlso pPMT.Tag.From IsNot Nothing Then
            From = pPMT.Tag.From
          End If
          If From IsNot Nothing Then
            ' Encoder PIDs are used as they are. Other PIDs are mapped back to their source PID
            ' for their input, so the same source stream reaching several programs counts once.
            If From.Contains("Encoder") Then
              tmpPid = progDefinition.ElementaryPID
            Else
              Dim index As Integer = GetIndexOfInput(From)
              tmpPid = Remap(index).GetSourcePID(progDefinition.ElementaryPID, True)
            End If
            Dim kvp As New KeyValuePair(Of UInt16, String)(tmpPid, From)
            ' Each distinct (PID, source) pair adds its rate in Mb/s to TotBitRate once. &H1FFF,
            ' the transport-stream null PID, is never added. A pair that was already seen is
            ' instead subtracted from this program's payload.
            If tmpPid <> &H1FFF AndAlso Not ListPID.Contains(kvp) Then
              ListPID.Add(kvp)
              TotBitRate += (progDefinition.Rate / 1000000)
            ElseIf ListPID.Contains(kvp) Then
              PMTPayload -= (progDefinition.Rate / 1000000)
            End If
          End If
        Next
        PMTPayload = Math.Round(PMTPayload, 3)
        ' Look for duplicates in pie chart
        For Each pPMT2 As DTVStream.MPEGTables.PMT In OutputSW.OutputStream.PMTs
          ' When a program with the same elementary streams already has a slice, this program
          ' joins that slice's tooltip and PMT collection. Its rate row takes the slice's color,
          ' and no new slice is made.
          If pPMT2 IsNot pPMT AndAlso DTVStream.MPEGTables.PMT.HaveSameElementaryStreams(pPMT, pPMT2) Then
            For Each item2 As Nexus.Windows.Forms.PieChartItem In PieChart1.Items
              Dim pmtExist = (item2.Tag IsNot Nothing AndAlso item2.Tag.ProgramExists(pPMT2))
              If pmtExist Then
                If pPMT.Tag IsNot Nothing AndAlso pPMT.Tag.ServiceName IsNot Nothing AndAlso pPMT.Tag.ServiceName.Length > 0 Then
                  item2.ToolTipText += vbNewLine & pPMT.Tag.ServiceName
                Else
                  item2.ToolTipText += vbNewLine & "Prog. " & ProgNumber
                End If

                Dim ort As OutRatesCtrl.OutRate = OutRatesCtrl1.GetItem(pPMT2)
                Item.Color = ort.Color
                item2.Tag.Add(pPMT)
                GoTo NextProgram
              End If
            Next
          End If
        Next
        Dim sharedPrograms As New List(Of String)
        ' Look for program common PIDs.
        For Each pPMT2 As DTVStream.MPEGTables.PMT In OutputSW.OutputStream.PMTs
          ' Only the first already-sliced program that contains this one's streams is handled. Its
          ' slice shrinks to the payload difference: other 8 Mb/s, this 5 Mb/s, output 20 Mb/s
          ' gives 15 for the old slice. This program's payload goes back to its full value, which
          ' gives 25 for the new slice.
          If pPMT2 IsNot pPMT AndAlso pPMT2.ContainsSameElementaryStreams(pPMT) Then
            For Each item2 As Nexus.Windows.Forms.PieChartItem In PieChart1.Items
              Dim pmtExist = (item2.Tag IsNot Nothing AndAlso item2.Tag.ProgramExists(pPMT2))
              If pmtExist Then
                Dim PayLoad As Decimal = OutputSW.GetProgramPayLoad(pPMT2.ProgramNumber, pPMT2.PID, pPMT2.Tag.From) - OutputSW.GetProgramPayLoad(pPMT.ProgramNumber, pPMT.PID, pid)
                item2.Weight = Math.Round((PayLoad / OutputRate) * 100, 1)
                PMTPayload = OutputSW.GetProgramPayLoad(ProgNumber, PMTPID, pid)
                sharedPrograms.Add(item2.ToolTipText)
                GoTo AddPieItem
              End If
            Next
          End If
        Next
AddPieItem:
        Dim i2 As New Nexus.Windows.Forms.PieChartItem
        i2.Color = color
        If pPMT.Tag IsNot Nothing AndAlso pPMT.Tag.ServiceName IsNot Nothing AndAlso pPMT.Tag.ServiceName.Length > 0 Then
          i2.ToolTipText = pPMT.Tag.ServiceName
        Else
          i2.ToolTipText = "Prog. " & ProgNumber
        End If
        For Each str As String In sharedPrograms
          i2.ToolTipText += vbNewLine & str
        Next
        i2.Weight = Math.Round((PMTPayload / OutputRate) * 100, 1)
        i2.Tag = New DTVStream.Collections.PMTCollection
        i2.Tag.Add(pPMT)
        PieChart1.Items.Add(i2)
NextProgram:
      Next
      ' Unreferenced streams get one shared row and slice. Each rate is rounded to three decimals
      ' in Mb/s before summing, and this sum is not added to TotBitRate.
      If OutputSW.OutputStream.Ghosts.Count Then
        Dim color As Color = Colors(Counter)
        If Counter < Colors.Length - 1 Then
          Counter += 1
        Else
          Counter = 0
        End If
        Dim Item As New OutRatesCtrl.OutRate
        Item.Color = color
        Item.Label = "Unreferenced"
        Item.Anchor = AnchorStyles.Top
        Dim PayLoad As Decimal = 0
        Dim i As New Nexus.Windows.Forms.PieChartItem
        i.Color = color
        i.ToolTipText = "Unreferenced"
        For Each Ghost As DTVStream.Ghost In OutputSW.OutputStream.Ghosts
          PayLoad += Math.Round(CDec((Ghost.Rate) / 1000000), 3)
        Next
        Item.Rate = PayLoad
        Item.Percentage = Math.Round((PayLoad / OutputRate) * 100, 1)
        OutRatesCtrl1.Add(Item)
        i.Weight = Math.Round((PayLoad / OutputRate) * 100, 1)
        PieChart1.Items.Add(i)
      End If
    End If
    OutRatesCtrl1.TotRateItem.Rate = TotBitRate
    OutRatesCtrl1.TotRateItem.Percentage = Math.Round((TotBitRate / OutputRate) * 100, 1)
    Dim TableRate As Decimal = 0
    ' For this board type at manager version 1.27 or later, each recognised first table packet
    ' adds a fixed amount per table type. Otherwise every table packet adds the same flat amount.
    If _ParentBoardType = BoardType.MMuxIP AndAlso MuxManagerVersion IsNot Nothing AndAlso MuxManagerVersion.IsGreaterOrEqualsTo("1.27") Then
      For Each p As Packet In OutputSW.OutputStream.Packets
        Dim pSize As Single
        If Packet.IsFirstPacketOfPAT(p) Then
          pSize = 0.0006016F
        ElseIf Packet.IsFirstPacketOfPMT(p) Then
          pSize = 0.0006016F
        ElseIf Packet.IsFirstPacketOfCAT(p) Then
          pSize = 0.0027072F
        ElseIf Packet.IsFirstPacketOfNITActual(p) Then
          pSize = 0.0027072F
        ElseIf Packet.IsFirstPacketOfSDTActual(p) Then
          pSize = 0.0027072F
        ElseIf Packet.IsFirstPacketOfTOT(p) Then
          pSize = 0.03008F
        ElseIf Packet.IsFirstPacketOfMGT(p) Then
          pSize = 0.00022560002F
        ElseIf Packet.IsFirstPacketOfTVCT(p) Then
          pSize = 0.0006016F
        ElseIf Packet.IsFirstPacketOfCVCT(p) Then
          pSize = 0.0006016F
        End If
        TableRate += pSize
      Next
    Else
      TableRate += OutputSW.OutputStream.Packets.Count * 0.016544
    End If
    Dim TabPercent As Decimal = Math.Round((TableRate / OutputRate) * 100, 1)
    PieChart1.Items(1).Weight = TabPercent
    Dim Percentage As Object = Math.Round((TotBitRate / OutputRate) * 100, 1)
    ' Stuffing is whatever remains. Programs at 12 of 20 Mb/s give 60, tables at 6 percent give 6,
    ' and stuffing gets 34.
    PieChart1.Items(0).Weight = 100 - Percentage - TabPercent
    PieChart1.EndModification()
    OutRatesCtrl1.EndUpdate()
  End Sub

  ''' <summary>
  ''' Sets the maximun rates available to the program's controls
  ''' </summary>
  Private Sub SetMaxRates()
    Dim OutputRate As Decimal = MyMath.CDecimal(txtOutputRate.Text.Substring(0, txtOutputRate.Text.Length - 5))
    ' A negative free rate is the overflow. fRate -2 with RateMargin 0.05 reports an excess of 2.1
    ' Mb/s. No message is shown while a project is being opened.
    Dim fRate As Decimal = CalculateFreeRate(OutputRate)
    If fRate < 0 AndAlso Not OpeningProject Then
      MsgBox("The Output Rate is not large enough to contains all the programs on the output!" & vbNewLine & "The excess rate is " & Math.Round(-(fRate * (1 + RateMargin)), 3).ToString() & " Mb/s." & vbNewLine & "Please reduce the video and/or audio rates or increase the output rate.", MsgBoxStyle.Exclamation)
    End If
  End Sub

#End Region

End Class
