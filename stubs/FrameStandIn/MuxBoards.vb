' The multiplexing side of the boards (multiplexers, encoders, SI-table and gateway boards): a file the program writes in
' /tmp/user_ram/mux/slot<N>/ is taken by the board as it would be: TableOut, Remap<K> and PNRemap<K> are applied and kept in
' /user_flash/mux/slot<N>/ (where the program reads the current output back), TsGenericInfoIn is answered in TsGenericInfoOut
' (its records, then the EIT-present word at 0x82005828 with no EIT).
Imports System.IO
Imports System.Threading

Public Module MuxBoards

    Public Sub Start()
        Dim t As New Thread(Sub()
                                Do
                                    Thread.Sleep(300)
                                    Try
                                        Take()
                                    Catch ex As IOException
                                    End Try
                                Loop
                            End Sub) With {.IsBackground = True}
        t.Start()
    End Sub

    Private Sub Take()
        Dim ram As String = Path.Combine(Frame.Root, "tmp", "user_ram", "mux")
        If Not Directory.Exists(ram) Then Exit Sub
        For Each slot As String In Directory.GetDirectories(ram, "slot*")
            Dim flash As String = Path.Combine(Frame.Root, "user_flash", "mux", Path.GetFileName(slot))
            For Each f As String In Directory.GetFiles(slot)
                Dim name As String = Path.GetFileName(f)
                ' A file still being written is left for the next round.
                If (Now - File.GetLastWriteTime(f)).TotalMilliseconds < 500 Then Continue For
                If name = "TableOut" OrElse name Like "Remap#" OrElse name Like "PNRemap#" Then
                    Directory.CreateDirectory(flash)
                    File.Copy(f, Path.Combine(flash, name), True)
                    File.Delete(f)
                ElseIf name = "TsGenericInfoIn" Then
                    Dim info As New List(Of Byte)(File.ReadAllBytes(f))
                    info.AddRange(BitConverter.GetBytes(&H82005828UI))
                    info.AddRange(BitConverter.GetBytes(0UI))
                    File.WriteAllBytes(Path.Combine(slot, "TsGenericInfoOut"), info.ToArray)
                    File.Delete(f)
                End If
            Next
        Next
    End Sub

End Module
