' Builds a message dialog in code and sizes it to its content. The constructor places the optional
' system icon, the wrapping text and a row of buttons whose DialogResult values close the form.
' ShowBox shows the dialog modally and then disposes it, and Show passes its arguments straight
' through to ShowBox. The active form owns the box when it is visible and on the calling thread;
' otherwise the box is centred on the screen.
Namespace Global.MyControls

    ''' <summary>
    ''' The program's message box: the MessageBox.Show overloads, drawn as a small dialog of its
    ''' own over the active form, returning the DialogResult of the button clicked.
    ''' </summary>
    Public Class CMessageBox
        Inherits Form

        Private ReadOnly lblText As New Label
        Private ReadOnly picIcon As New PictureBox
        Private ReadOnly flpButtons As New FlowLayoutPanel

        Private Sub New(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon, ByVal defaultButton As MessageBoxDefaultButton)
            Me.Text = caption
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.ShowInTaskbar = False
            Me.StartPosition = FormStartPosition.CenterParent
            Me.AutoScaleMode = AutoScaleMode.Font
            Me.Font = New Font("Microsoft Sans Serif", 8.25!)

            Dim ico As Icon = Nothing
            ' Warning, Asterisk, Hand and Stop share values with Exclamation, Information and
            ' Error, so these cases cover them too. None and any other value give no icon, and the
            ' text starts at the left margin.
            Select Case icon
                Case MessageBoxIcon.Exclamation : ico = SystemIcons.Exclamation
                Case MessageBoxIcon.Information : ico = SystemIcons.Information
                Case MessageBoxIcon.Question : ico = SystemIcons.Question
                Case MessageBoxIcon.Error : ico = SystemIcons.Error
            End Select
            Dim left As Integer = 12
            If ico IsNot Nothing Then
                picIcon.Image = ico.ToBitmap
                picIcon.SizeMode = PictureBoxSizeMode.AutoSize
                picIcon.Location = New Point(12, 14)
                Me.Controls.Add(picIcon)
                ' The text starts after a 12-pixel margin, the 32-pixel icon and a 12-pixel gap.
                left = 12 + 32 + 12
            End If

            ' A width of 420 with zero height makes the label wrap at 420 pixels and grow as tall
            ' as the text needs.
            lblText.MaximumSize = New Size(420, 0)
            lblText.Text = text
            lblText.Size = lblText.GetPreferredSize(New Size(420, 0))
            lblText.Location = New Point(left, 18)
            Me.Controls.Add(lblText)

            Dim results() As DialogResult
            Select Case buttons
                Case MessageBoxButtons.OKCancel : results = {DialogResult.OK, DialogResult.Cancel}
                Case MessageBoxButtons.AbortRetryIgnore : results = {DialogResult.Abort, DialogResult.Retry, DialogResult.Ignore}
                Case MessageBoxButtons.YesNoCancel : results = {DialogResult.Yes, DialogResult.No, DialogResult.Cancel}
                Case MessageBoxButtons.YesNo : results = {DialogResult.Yes, DialogResult.No}
                Case MessageBoxButtons.RetryCancel : results = {DialogResult.Retry, DialogResult.Cancel}
                ' OK and any value not listed give a single OK button.
                Case Else : results = {DialogResult.OK}
            End Select
            flpButtons.FlowDirection = FlowDirection.LeftToRight
            flpButtons.AutoSize = True
            flpButtons.WrapContents = False
            For Each r As DialogResult In results
                Dim btn As New Button
                ' The button caption is the enum name, such as "Yes" or "Cancel".
                btn.Text = r.ToString
                btn.DialogResult = r
                btn.Size = New Size(75, 23)
                btn.UseVisualStyleBackColor = True
                flpButtons.Controls.Add(btn)
                ' Escape presses the Cancel button when there is one. A box with a single button
                ' gives Escape to that button, so Escape on an OK box returns OK.
                If r = DialogResult.Cancel OrElse results.Length = 1 Then Me.CancelButton = btn
            Next
            ' Without a Cancel choice the box can be closed only by one of its buttons.
            If Me.CancelButton Is Nothing Then Me.ControlBox = False
            Me.Controls.Add(flpButtons)

            ' MessageBoxDefaultButton values step by &H100 from 0, so dividing gives the button
            ' index. A default past the last button, such as Button3 on a two-button box, is
            ' clamped to the last one.
            Dim def As Integer = Math.Min(results.Length - 1, CInt(defaultButton) \ &H100)
            Me.AcceptButton = CType(flpButtons.Controls(def), Button)
            Me.ActiveControl = flpButtons.Controls(def)

            Dim textBottom As Integer = lblText.Bottom
            If ico IsNot Nothing Then textBottom = Math.Max(textBottom, picIcon.Bottom)
            Dim buttonsWidth As Integer = flpButtons.PreferredSize.Width
            ' The width fits the wider of the text (plus 16) and the buttons (plus 24), with a
            ' minimum of 160, and the buttons are right-aligned 12 pixels from the edge. Example:
            ' text ending at 300 and buttons 162 wide give w = 316 and the buttons at x = 142.
            Dim w As Integer = Math.Max(lblText.Right + 16, buttonsWidth + 24)
            w = Math.Max(w, 160)
            flpButtons.Location = New Point(w - buttonsWidth - 12, textBottom + 16)
            ' The height ends 10 pixels below the buttons, which sit 16 pixels below the lower of
            ' the text and the icon.
            Me.ClientSize = New Size(w, flpButtons.Top + flpButtons.PreferredSize.Height + 10)
        End Sub

        Private Shared Function ShowBox(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon, ByVal defaultButton As MessageBoxDefaultButton) As DialogResult
            ' Using disposes the form once ShowDialog returns, since a form shown modally is
            ' hidden, not disposed, when it closes.
            Using box As New CMessageBox(text, caption, buttons, icon, defaultButton)
                Dim owner As Form = Form.ActiveForm
                ' InvokeRequired keeps a form on another thread from becoming the owner. Such
                ' calls, and calls with no visible active form, centre the box on the screen
                ' instead.
                If owner IsNot Nothing AndAlso Not owner.InvokeRequired AndAlso owner.Visible Then
                    Return box.ShowDialog(owner)
                End If
                box.StartPosition = FormStartPosition.CenterScreen
                Return box.ShowDialog()
            End Using
        End Function

#Region "Show"
        ''' <summary>
        ''' The MessageBox.Show forms the callers use; an omitted caption (e.g. Show(text, , buttons)) is empty.
        ''' </summary>
        Public Shared Function Show(ByVal text As String, Optional ByVal caption As String = "", Optional ByVal buttons As MessageBoxButtons = MessageBoxButtons.OK, Optional ByVal icon As MessageBoxIcon = MessageBoxIcon.None, Optional ByVal defaultButton As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1) As DialogResult
            Return ShowBox(text, caption, buttons, icon, defaultButton)
        End Function
#End Region

    End Class

End Namespace
