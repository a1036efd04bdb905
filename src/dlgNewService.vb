''' <summary>
''' Dialog that collects the entries for a new service and returns OK only when the required fields
''' are filled. The radio option disables the video, second-audio and data panels. Each checkbox
''' handler enables its own fields. The OK handler validates before closing.
''' </summary>
Public Class dlgNewService

    ''' <summary>
    ''' Unchecking chkAudio2 and chkData runs their handlers, which clear those PID and language
    ''' boxes. So switching to radio discards any second-audio and data entries, and switching back
    ''' leaves both boxes unchecked.
    ''' </summary>
    Private Sub rdbRadio_CheckedChanged(sender As Object, e As EventArgs) Handles rdbRadio.CheckedChanged
        Me.pnlVideo.Enabled = Not rdbRadio.Checked
        Me.chkAudio2.Checked = False
        Me.pnlAudio2.Enabled = Not rdbRadio.Checked
        Me.chkData.Checked = False
        Me.pnlData.Enabled = Not rdbRadio.Checked
    End Sub

    Private Sub chkLCN_CheckedChanged(sender As Object, e As EventArgs) Handles chkLCN.CheckedChanged
        Me.ntbLCN.Enabled = Me.chkLCN.Checked
    End Sub

    Private Sub chkAudio2_CheckedChanged(sender As Object, e As EventArgs) Handles chkAudio2.CheckedChanged
        Me.ntbAudio2Pid.Enabled = Me.chkAudio2.Checked
        Me.txtAudio2Language.Enabled = Me.chkAudio2.Checked
        If Not Me.chkAudio2.Checked Then
            Me.ntbAudio2Pid.Clear()
            Me.txtAudio2Language.Clear()
        End If
    End Sub

    Private Sub chkData_CheckedChanged(sender As Object, e As EventArgs) Handles chkData.CheckedChanged
        Me.ntbDataPid.Enabled = Me.chkData.Checked
        Me.txtDataLanguage.Enabled = Me.chkData.Checked
        If Not Me.chkData.Checked Then
            Me.ntbDataPid.Clear()
            Me.txtDataLanguage.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Checks run in this fixed order, and only the first empty field is reported while the dialog
    ''' stays open. Video, second-audio and data checks depend on their panel being enabled. For
    ''' example, with radio selected, an empty video PID still passes.
    ''' </summary>
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        If Me.ntbServiceId.TextLength = 0 Then
            MsgBox("Service ID field empty.", MsgBoxStyle.Exclamation)
        ElseIf Me.ntbPmtPid.TextLength = 0 Then
            MsgBox("PMT PID field empty.", MsgBoxStyle.Exclamation)
        ElseIf Me.ntbPcrPid.TextLength = 0 Then
            MsgBox("PCR PID field empty.", MsgBoxStyle.Exclamation)
        ElseIf Me.chkLCN.Checked AndAlso Me.ntbLCN.TextLength = 0 Then
            MsgBox("LCN function enabled but LCN field is empty.", MsgBoxStyle.Exclamation)
        ElseIf Me.pnlVideo.Enabled AndAlso Me.ntbVideoPid.TextLength = 0 Then
            MsgBox("Video PID field empty.", MsgBoxStyle.Exclamation)
        ElseIf Me.ntbAudio1Pid.TextLength = 0 Then
            MsgBox("Audio 1 PID field empty.", MsgBoxStyle.Exclamation)
        ElseIf Me.pnlAudio2.Enabled AndAlso Me.chkAudio2.Checked AndAlso Me.ntbAudio2Pid.TextLength = 0 Then
            MsgBox("Audio 2 stream enabled but PID field is empty.", MsgBoxStyle.Exclamation)
        ElseIf Me.pnlData.Enabled AndAlso Me.chkData.Checked AndAlso Me.ntbDataPid.TextLength = 0 Then
            MsgBox("Data stream enabled but PID field is empty.", MsgBoxStyle.Exclamation)
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Closes with Cancel regardless of what the fields hold, without validating them.
    ''' </summary>
    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub
End Class
