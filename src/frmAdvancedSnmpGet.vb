' Reads one named field from the same board slot on every online mainframe in the given sites and
' lists the values per site and label. The button handler stores the slot and field name, locks
' the inputs and starts the background worker. The worker downloads each board's text file, reads
' the field, and reports rows through ReportProgress as "site|label|value" strings. The progress
' handler adds these rows to the grid, and the completion handler unlocks the inputs.
Imports MyClasses.Mainframe

Public Class frmAdvancedSnmpGet
    Private mSites As SiteCollection
    ''' <summary>
    ''' Set on the UI thread before the worker starts, then read by the worker.
    ''' </summary>
    Private slot As Board.BoardLocation
    ''' <summary>
    ''' Copied from the text box so the worker never reads the control from its own thread.
    ''' </summary>
    Private FieldNameText As String

    Public Overloads Sub Show(sites As SiteCollection)
        mSites = sites
        MyBase.Show()
    End Sub

    Private Sub btnGet_Click(sender As Object, e As EventArgs) Handles btnGet.Click
        If cmbSlot.SelectedItem = "Main" Then
            slot = Board.BoardLocation.None
        ElseIf cmbSlot.SelectedItem = "HP PSU" Then
            slot = Board.BoardLocation.PowerSupply_HP
        ElseIf cmbSlot.SelectedItem = "LP PSU" Then
            slot = Board.BoardLocation.PowerSupply_LP
        Else
            ' Other entries map by position, so index 5 becomes board location 2.
            slot = cmbSlot.SelectedIndex - 3
        End If

        Call dgvList.Rows.Clear()

        ' These stay disabled until RunWorkerCompleted, which prevents a second run while the
        ' worker is busy.
        cmbSlot.Enabled = False
        txtFieldName.Enabled = False
        btnGet.Enabled = False
        Application.DoEvents()

        FieldNameText = txtFieldName.Text
        Call bgwGet.RunWorkerAsync()
    End Sub

    Private Sub bgwGet_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwGet.DoWork
        Dim result As String

        Dim iNumberOfMainframes As Integer = 0

        For Each oSite As Site In mSites
            For Each equip As GraphicEquipment In oSite.GraphicEquipments
                If TypeOf equip Is GraphicMainframe AndAlso equip.GraphProperties.IsOnline Then
                    iNumberOfMainframes += 1

                    Dim brdBoard As Board = CType(equip, GraphicMainframe).AssociatedFrame.GetBoard(slot)

                    If Not brdBoard.IsEmpty Then
                        ' True means no download has failed yet for this board.
                        Dim iFailedAttemptCounter As Boolean = True
                        Do
                            Try
                                brdBoard.DownloadTextFile()
                            Catch ex As Exception
                                If iFailedAttemptCounter = True Then
                                    iFailedAttemptCounter = False
                                    ' The first failure retries once without asking.
                                    Continue Do
                                Else
                                    ' Messages containing "[550]" get no prompt and fall through,
                                    ' ending the loop because the flag is already False.
                                    If ex.Message.Contains("[550]") = False Then
                                        ' Invoke shows the box on the UI thread and blocks the
                                        ' worker until the user chooses.
                                        Select Case CType(Me.Invoke(New Func(Of MsgBoxResult)(Function() MsgBox("Error downloading slot" & slot & ".txt file: " & ex.Message, MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Critical, My.Forms.dlgStatus.Message_SecondLine))), MsgBoxResult)
                                            Case DialogResult.Abort
                                                GoTo EndOfSearch
                                            Case DialogResult.Retry
                                                Continue Do
                                            Case DialogResult.Ignore
                                                ' Ignore moves on to the next equipment in the
                                                ' current site.
                                                Continue For
                                        End Select
                                    End If
                                End If
                            End Try

                            If brdBoard.BoardName IsNot Nothing Then Exit Do
                            ' If the first attempt succeeds but BoardName is still Nothing, the
                            ' file is downloaded one more time before giving up.
                            If iFailedAttemptCounter = False Then Exit Do
                            iFailedAttemptCounter = False
                        Loop

                        If brdBoard.BoardName IsNot Nothing Then
                            Dim fldField As Board.MenuVariable = brdBoard.Variables(FieldNameText)

                            If fldField IsNot Nothing Then
                                Try
                                    result = fldField.Get(False)

                                    ' A value containing "|" would split into extra grid cells.
                                    Call bgwGet.ReportProgress(0, equip.GraphProperties.ParentSite.SiteName & "|" & equip.GraphProperties.Label & "|" & result)
                                Catch ex As Exception
                                    Call bgwGet.ReportProgress(0, equip.GraphProperties.ParentSite.SiteName & "|" & equip.GraphProperties.Label & "|" & ex.Message)
                                End Try
                            Else
                                Call bgwGet.ReportProgress(0, equip.GraphProperties.ParentSite.SiteName & "|" & equip.GraphProperties.Label & "|" & "Field not found")
                            End If
                        End If
                    End If
                End If
            Next
        Next

EndOfSearch:
        ' Abort jumps here, so the message appears only when no online mainframe was counted
        ' before stopping.
        If iNumberOfMainframes = 0 Then
            Call bgwGet.ReportProgress(-1, "No or no available mainframe in project.")
        End If

    End Sub

    Private Sub bgwGet_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwGet.ProgressChanged
        ' Only progress 0 adds a row; other values are shown as a message.
        If e.ProgressPercentage = 0 Then
            ' Splits into site, label and value, one cell each.
            Dim Result() As String = Split(e.UserState.ToString, "|")
            dgvList.Rows.Add(Result)
        ElseIf e.UserState IsNot Nothing Then
            MsgBox(e.UserState.ToString)
        End If
    End Sub

    Private Sub bgwGet_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwGet.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message, MsgBoxStyle.Critical)
        End If
        ' Runs after success, abort or error, so the form is always usable again.
        cmbSlot.Enabled = True
        txtFieldName.Enabled = True
        btnGet.Enabled = True
    End Sub

End Class
