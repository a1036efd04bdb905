''' <summary>
''' Puts new images on the touchscreen display of the online frames whose main board is a CTR
''' board: the chosen image files are uploaded into the display folder of each checked frame.
''' </summary>
Public Class frmTouchscreenDisplayUpdate

    Private Const DisplayFolder As String = "/user_flash/display/"

    Private _Frames As New List(Of GraphicMainframe)

    Public Overloads Sub Show(ByVal Sites As SiteCollection)
        _Frames.Clear()
        clbFrames.Items.Clear()
        For Each s As Site In Sites
            For Each g As GraphicEquipment In s.GraphicEquipments
                If TypeOf g Is GraphicMainframe AndAlso g.GraphProperties.IsOnline AndAlso
                   CType(g, GraphicMainframe).AssociatedFrame.MainBoard.BoardName.Contains("CTR") Then
                    _Frames.Add(g)
                    clbFrames.Items.Add(g.GraphProperties.Label & " (" & s.SiteName.Replace(vbCrLf, " ") & ")", True)
                End If
            Next
        Next
        lblStatus.Text = ""
        MyBase.Show()
    End Sub

    Private Sub btnAddFiles_Click(sender As Object, e As EventArgs) Handles btnAddFiles.Click
        If ofdImages.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        For Each f As String In ofdImages.FileNames
            If Not lstFiles.Items.Contains(f) Then lstFiles.Items.Add(f)
        Next
    End Sub

    Private Sub btnRemoveFile_Click(sender As Object, e As EventArgs) Handles btnRemoveFile.Click
        If lstFiles.SelectedIndex <> -1 Then lstFiles.Items.RemoveAt(lstFiles.SelectedIndex)
    End Sub

    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        If clbFrames.CheckedIndices.Count = 0 OrElse lstFiles.Items.Count = 0 Then
            MsgBox("Check at least one frame and add the images to send.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim Failed As New List(Of String)
        Cursor = Cursors.WaitCursor
        For Each i As Integer In clbFrames.CheckedIndices
            Dim Frame As MyClasses.Mainframe = _Frames(i).AssociatedFrame
            For Each f As String In lstFiles.Items
                lblStatus.Text = IO.Path.GetFileName(f) & " to " & clbFrames.Items(i) & " ..."
                Application.DoEvents()
                Try
                    Frame.UploadData(IO.File.ReadAllBytes(f), DisplayFolder & IO.Path.GetFileName(f), Nothing)
                Catch ex As Exception
                    Failed.Add(clbFrames.Items(i) & ": " & IO.Path.GetFileName(f) & ": " & ex.Message)
                End Try
            Next
        Next
        Cursor = Cursors.Default
        lblStatus.Text = ""
        If Failed.Count = 0 Then
            MsgBox("The touchscreen displays are updated.", MsgBoxStyle.Information)
        Else
            MsgBox("Some images could not be sent:" & vbCrLf & String.Join(vbCrLf, Failed), MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

End Class
