' Shows update progress in a dialog that opens collapsed at 152 pixels high and expands to 304
' pixels to reveal a terminal pane. The link's own text records which state the dialog is in, and
' the click handler reads it to choose between expanding and collapsing. Load and closing reset
' the same pane, link and height, so a reused dialog reopens collapsed.
Imports ZIP4
Imports System.Data.SqlClient
Imports MyProgressBar

Imports Renci.SshNet

Public Class dlgUpdate

#Region "Private Subs"

    Private Sub dlgUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'remove close button
        DisableCloseButton(Me)

        TerminalPane1.Clear()
        lnkMoreDetails.Text = "More Details"
        lnkMoreDetails.Enabled = False
        Me.Height = 152

        ' Any edge outside the screen's working area recentres the form; for example, a 1920-wide
        ' area and a 400-wide form give Left = 760.
        If Me.Right > My.Computer.Screen.WorkingArea.Right OrElse _
            Me.Bottom > My.Computer.Screen.WorkingArea.Bottom OrElse _
            Me.Left < My.Computer.Screen.WorkingArea.Left OrElse _
            Me.Top < My.Computer.Screen.WorkingArea.Top Then
            Me.Location = New System.Drawing.Point( _
                My.Computer.Screen.WorkingArea.Left + (My.Computer.Screen.WorkingArea.Width - Me.Width) \ 2, _
                My.Computer.Screen.WorkingArea.Top + (My.Computer.Screen.WorkingArea.Height - Me.Height) \ 2)
        End If

    End Sub

    Private Sub lnkMoreDetails_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkMoreDetails.LinkClicked

        If lnkMoreDetails.Text = "More Details" Then
            ShowMoreDetails()
        Else
            ShowLessDetails()
        End If

    End Sub

    Private Sub dlgUpdate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        TerminalPane1.Clear()
        lnkMoreDetails.Text = "More Details"
        lnkMoreDetails.Enabled = False
        Me.Height = 152

    End Sub

    Private Sub ShowMoreDetails()

        lnkMoreDetails.Text = "Less Details"
        TerminalPane1.Visible = True
        Me.Height = 304

    End Sub

    Private Delegate Sub ShowLessDetailsDelegate()
    Public Sub ShowLessDetails()

        ' Invoke blocks until the UI thread has run this same method, then Exit Sub keeps the
        ' calling thread from touching the controls itself.
        If Me.InvokeRequired Then Me.Invoke(New ShowLessDetailsDelegate(AddressOf ShowLessDetails)) : Exit Sub

        lnkMoreDetails.Text = "More Details"
        TerminalPane1.Visible = False
        Me.Height = 152

    End Sub

#End Region

End Class
