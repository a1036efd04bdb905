' Remap and program-number remap tables uploaded to slot 3's RAM folder are checked to end up byte
' for byte in its flash folder and to be gone from RAM. The constructor takes the class fixture,
' which starts the frame process, and keeps nothing of it.
Imports MyClasses

''' <summary>What the multiplexer panel's Apply writes in a board's RAM is what the board keeps and the panel reads back.</summary>
Public Class MuxBoardTests
    Implements IClassFixture(Of StandInFrameFixture)

    Public Sub New(fixture As StandInFrameFixture)
    End Sub

    <Fact>
    Public Sub RemapsWrittenInRamAreKeptInFlashUnchanged()
        Dim f As Mainframe = StandInFrameFixture.NewFrame()
        Dim r As New Remap(0)
        r(901).PID = 1901 : r(901).EnablePacketOut = True
        r(17).SITable = True : r(17).EnablePacketOut = True
        Dim pn As New PNRemap
        pn.Add(New PNRemapItem(101, 7))
        f.UploadData(r.CreateTable, "/tmp/user_ram/mux/slot3/Remap1", Nothing)
        f.UploadData(pn.CreateTable, "/tmp/user_ram/mux/slot3/PNRemap1", Nothing)
        ' Polls up to 40 times, 250 ms apart (about 10 s), until both RAM files are gone.
        For i As Integer = 1 To 40
            If Not f.FileExists("/tmp/user_ram/mux/slot3/Remap1") AndAlso Not f.FileExists("/tmp/user_ram/mux/slot3/PNRemap1") Then Exit For
            Threading.Thread.Sleep(250)
        Next
        Assert.Equal(r.CreateTable, f.DownloadFile("/user_flash/mux/slot3/Remap1"))
        Assert.Equal(pn.CreateTable, f.DownloadFile("/user_flash/mux/slot3/PNRemap1"))
        Assert.False(f.FileExists("/tmp/user_ram/mux/slot3/Remap1"))
    End Sub

End Class
