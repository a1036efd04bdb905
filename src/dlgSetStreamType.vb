''' <summary>
''' Type of a stream dropped into a service: video (with its standard), audio or data (with an
''' optional ISO 639 language), or a PCR only.
''' </summary>
Public Class dlgSetStreamType

    Private Sub dlgSetStreamType_Load(sender As Object, e As EventArgs) Handles Me.Load
        If cmbVideoStandard.SelectedIndex < 0 Then cmbVideoStandard.SelectedIndex = 1
        If cmbAudioStandard.SelectedIndex < 0 Then cmbAudioStandard.SelectedIndex = 1
        ' The caller may disable the choice left checked from the last time.
        For Each rdb As RadioButton In New RadioButton() {rdbVideo, rdbAudio, rdbData, rdbPCR}
            If rdb.Checked AndAlso Not rdb.Enabled Then rdbAudio.Checked = True
        Next
        SetEnables()
    End Sub

    Private Sub rdb_CheckedChanged(sender As Object, e As EventArgs) Handles rdbVideo.CheckedChanged, rdbAudio.CheckedChanged, rdbData.CheckedChanged, rdbPCR.CheckedChanged
        SetEnables()
    End Sub

    Private Sub SetEnables()
        cmbVideoStandard.Enabled = rdbVideo.Checked
        cmbAudioStandard.Enabled = rdbAudio.Checked
        txtAudioLanguage.Enabled = rdbAudio.Checked
        txtDataLanguage.Enabled = rdbData.Checked
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim lang As TextBox = If(rdbAudio.Checked, txtAudioLanguage, If(rdbData.Checked, txtDataLanguage, Nothing))
        ' An ISO 639 code is three letters.
        If lang IsNot Nothing AndAlso lang.TextLength <> 0 AndAlso Not System.Text.RegularExpressions.Regex.IsMatch(lang.Text, "^[a-z]{3}$") Then
            MyControls.CMessageBox.Show("The language is a three-letter ISO 639 code (e.g. eng).", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.DialogResult = DialogResult.None
        End If
    End Sub

End Class
