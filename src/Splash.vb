''' <summary>
''' Shows the assembly version on a splash form whose pixels in the system control colour are
''' transparent, building the text once when the form loads.
''' </summary>
Public NotInheritable Class Splash

    Private Sub Splash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.TransparencyKey = SystemColors.Control

        ' No ClickOnce deployment here: the version is the assembly's.
        If String.IsNullOrEmpty(My.Application.Info.Version.Revision) OrElse My.Application.Info.Version.Revision = 0 Then
            Me.Version.Text = "Version " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build
        Else
            Me.Version.Text = "Version " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build + 1 & " Beta" & My.Application.Info.Version.Revision
        End If
    End Sub

    Private Sub Splash_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
    End Sub

End Class
