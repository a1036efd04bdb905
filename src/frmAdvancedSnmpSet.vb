' Sends one named variable value to the same slot on every online mainframe in every site of a
' project. The Send handler resolves the slot and whether the value goes as text or as a number,
' copies the inputs into fields, disables the inputs and starts the background worker. The worker
' walks sites and equipment, downloads each board's text file with retries, then looks up the
' variable and sets it, reporting status and errors through ReportProgress. Completion re-enables
' the inputs and clears the status text.
Imports MyClasses.Mainframe
Imports MyControls

Public Class frmAdvancedSnmpSet
    Private ProjectSites As SiteCollection
    Private slot As Board.BoardLocation
    Private ValueAsOctetString As Boolean
    Private DoubleValue As Double
    Private FieldNameText As String
    Private ValueText As String

    ''' <summary>
    ''' The worker enumerates ProjectSites, so the form has to be opened through this overload for
    ''' the collection to be set.
    ''' </summary>
    Public Shadows Sub Show(sites As SiteCollection)
        Me.ProjectSites = sites
        MyBase.Show()
    End Sub

    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click
        'Get the slot to edit
        If cmbSlot.SelectedItem = "Main" Then
            slot = Board.BoardLocation.Mainframe
        ElseIf cmbSlot.SelectedItem = "HP PSU" Then
            slot = Board.BoardLocation.HP_Power_Supply
        ElseIf cmbSlot.SelectedItem = "LP PSU" Then
            slot = Board.BoardLocation.LP_Power_Supply
        Else
            ' Entries after the three named ones map to board locations by subtracting 3 from the
            ' index, so the entry at index 4 gives location value 1.
            slot = cmbSlot.SelectedIndex - 3
        End If

        'Does the user want the value to be treated as a numeric value?
        Try
            ' Parsing with the en-US culture makes a period the decimal separator whatever the
            ' system locale is. Text that fails to parse lands in the Catch and is always sent as
            ' a string.
            DoubleValue = Double.Parse(txtValue.Text, New System.Globalization.CultureInfo("En-US"))
            Dim result As MsgBoxResult = MsgBox("Treat value as numeric?", MsgBoxStyle.YesNoCancel)
            If result = MsgBoxResult.Cancel Then Exit Sub
            ' Answering No sends the text as an octet string even though it parses as a number,
            ' and Cancel returns before any control is disabled.
            ValueAsOctetString = If(result = MsgBoxResult.No, True, False)
        Catch ex As Exception
            ValueAsOctetString = True
        End Try

        'Set up form
        cmbSlot.Enabled = False
        ' The inputs stay disabled until RunWorkerCompleted while DoWork sends the values copied
        ' from txtFieldName and txtValue.
        txtFieldName.Enabled = False
        txtValue.Enabled = False
        btnSend.Enabled = False

        'Start work with backgroundworker thread
        FieldNameText = txtFieldName.Text
        ValueText = txtValue.Text
        bgwSend.RunWorkerAsync()
    End Sub

    Private Sub bgwSend_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwSend.DoWork
        Dim mainframeCounter As Integer = 0

        'Loop through sites
        For Each currentSite As Site In ProjectSites
            'Loop through mainframes
            For Each equipment As GraphicEquipment In currentSite.GraphicEquipments
                If TypeOf equipment Is GraphicMainframe AndAlso equipment.GraphProperties.IsOnline Then
                    ' The counter acts only as a flag that at least one online mainframe was
                    ' found, for the check after the loops.
                    mainframeCounter = 1
                    bgwSend.ReportProgress(0, equipment.GraphProperties.ParentSite.SiteName & " - " & equipment.GraphProperties.Label)

                    'Get board object
                    Dim targetBoard As Board = CType(equipment, GraphicMainframe).AssociatedFrame.GetBoard(slot)
                    If Not targetBoard.IsEmpty Then

                        'Download board's txt file
                        Dim firstAttempt As Boolean = True
                        ' The first failure, or a download that leaves BoardName Nothing, is
                        ' retried once silently. A later error whose message contains "[550]" ends
                        ' the loop quietly, and any other error asks the user.
                        Do
                            Try
                                targetBoard.DownloadTextFile()
                            Catch ex As Exception
                                If firstAttempt Then
                                    firstAttempt = False
                                    Continue Do
                                End If
                                If Not ex.Message.Contains("[550]") Then
                                    ' Invoke shows the box on the UI thread and blocks the worker
                                    ' until it is answered. Abort ends the whole job, Retry
                                    ' downloads again, and Ignore moves on to the next equipment.
                                    Select Case CType(Me.Invoke(New Func(Of MsgBoxResult)(Function() MsgBox("Error downloading slot" & slot & ".txt file: " & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.AbortRetryIgnore, dlgStatus.Message_SecondLine))), MsgBoxResult)
                                        Case MsgBoxResult.Abort
                                            Exit Sub
                                        Case MsgBoxResult.Retry
                                            Continue Do
                                        Case MsgBoxResult.Ignore
                                            Continue For
                                    End Select
                                End If
                            End Try
                            If targetBoard.BoardName IsNot Nothing OrElse Not firstAttempt Then Exit Do
                            firstAttempt = False
                        Loop

                        ' A board whose name is still unknown after the retries is skipped with no
                        ' message.
                        If targetBoard.BoardName IsNot Nothing Then
                            'Find the field
                            Dim field As Board.MenuVariable = targetBoard.Variables(FieldNameText)
                            If field IsNot Nothing Then

                                'Set the field
                                Try
                                    ' The flag picks the overload, so a value such as 12.5 is sent
                                    ' as the Double unless the user chose text.
                                    If ValueAsOctetString Then
                                        field.Set(ValueText, False)
                                    Else
                                        field.Set(DoubleValue, False)
                                    End If
                                Catch ex As Exception
                                    ' An error on one board is shown and the loop carries on with
                                    ' the next mainframe.
                                    bgwSend.ReportProgress(-1, equipment.GraphProperties.ParentSite.SiteName & " - " & equipment.GraphProperties.Label & ": " & ex.Message)
                                End Try

                            Else
                                bgwSend.ReportProgress(-1, equipment.GraphProperties.ParentSite.SiteName & " - " & equipment.GraphProperties.Label & ": field " & FieldNameText & " not found.")
                            End If
                        End If
                    End If
                End If
            Next
        Next
        If mainframeCounter = 0 Then bgwSend.ReportProgress(-1, "No or no available mainframe in project.")
    End Sub

    Private Sub bgwSend_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwSend.ProgressChanged
        ' Code 0 carries a status line and -1 an error text; any other code is ignored.
        If e.ProgressPercentage = 0 Then
            tsslStatus.Text = e.UserState
        ElseIf e.ProgressPercentage = -1 Then
            MsgBox(e.UserState, MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub bgwSend_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwSend.RunWorkerCompleted
        ' e.Error holds an exception that escaped DoWork. The controls are re-enabled in either
        ' case.
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message, MsgBoxStyle.Critical)
        End If
        cmbSlot.Enabled = True
        txtFieldName.Enabled = True
        txtValue.Enabled = True
        btnSend.Enabled = True
        tsslStatus.Text = ""
    End Sub
End Class
