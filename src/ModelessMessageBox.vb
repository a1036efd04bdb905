Imports System.Windows.Forms
Imports System.Drawing
Public Class ModelessMessageBox

    Public Overloads Sub Show(ByVal Owner As IWin32Window,
                              ByVal Text As String,
                              Optional ByVal Caption As String = "",
                              Optional ByVal Icon As MessageBoxIcon = MessageBoxIcon.None)

        Dim computed_top As Integer
        ' Label1 autosizes, so its new Width and Height set the form size below.
        Label1.Text = Text
        'adjust the title of the form
        If Caption.Length Then
            Me.Text = Caption
        Else
            Me.Text = My.Application.Info.Title
        End If
        'set up the image, if any
        Select Case Icon
            Case MessageBoxIcon.None
                ' With no icon, the text starts where the icon would sit.
                Label1.Left = PictureBox1.Left
            Case MessageBoxIcon.Question
                PictureBox1.Image = SystemIcons.Question.ToBitmap
            Case MessageBoxIcon.Exclamation
                PictureBox1.Image = SystemIcons.Exclamation.ToBitmap
            Case MessageBoxIcon.Information, MessageBoxIcon.Asterisk
                PictureBox1.Image = SystemIcons.Asterisk.ToBitmap
            Case MessageBoxIcon.Stop, MessageBoxIcon.Error, MessageBoxIcon.Hand
                PictureBox1.Image = SystemIcons.Error.ToBitmap
        End Select
        'set up the label size and position
        If Text.Contains(ControlChars.Lf) OrElse Text.Contains(ControlChars.Cr) Then
            Label1.Top = PictureBox1.Top
        End If
        'now we can set up the button and then adjust the dlg size
        Me.Width = Label1.Left + Label1.Width + 30 + 2 * SystemInformation.BorderSize.Width
        computed_top = Math.Max(Label1.Top + Label1.Height, PictureBox1.Top + PictureBox1.Height)
        Me.Height = SystemInformation.CaptionHeight + Label1.Top + computed_top + 60

        'position the new form over its owner
        Dim parentform As Form = CType(Form.FromHandle(Owner.Handle), Form)
        ' Owner must be the handle of a Form, or this fails. VB's / gives a Double that rounds to
        ' even: (800 - 385) / 2 = 207.5 becomes 208.
        Me.Location = New Point(parentform.Left + (parentform.Width - Me.Width) / 2,
                                parentform.Top + (parentform.Height - Me.Height) / 2)
        'display the MessageBox
        MyBase.Show(Owner)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Closing a modeless form disposes it, so show each message with a new instance.
        Me.Close()
    End Sub
End Class
