''' <summary>
''' Shows a message-box-style dialog built from a label, a picture box and three fixed buttons. Show
''' fills in the text, caption and icon, assigns labels and results to the buttons, picks the
''' default button, sizes the form, centres it over the owner and opens it modelessly. The Shown
''' handler then focuses the default button, and each button's Click handler records that button's
''' result in the read-only DialogResult property before closing. Because Show returns at once,
''' callers read DialogResult only after the form has closed.
''' </summary>
Public Class dlgMessageBox
    Public ReadOnly Property DialogResult() As DialogResult
        Get
            Return _DialogResult
        End Get
    End Property
    ''' <summary>
    ''' Backing field for the read-only DialogResult property. Only the three Click handlers set it
    ''' to a button's result, so closing the form any other way leaves it at None.
    ''' </summary>
    Private _DialogResult As DialogResult

    ''' <summary>
    ''' Text and Caption must not be Nothing, because Caption.Length and Text.Contains are called on
    ''' them.
    ''' </summary>
    Public Overloads Sub Show(ByVal Owner As IWin32Window, ByVal Text As String, Optional ByVal Caption As String = "", Optional ByVal Buttons As MessageBoxButtons = MessageBoxButtons.OK, Optional ByVal Icon As MessageBoxIcon = MessageBoxIcon.None, Optional ByVal defaultButton As System.Windows.Forms.MessageBoxDefaultButton = MessageBoxDefaultButton.Button1)

        'Call this sub to imitate the traditional messagebox
        Dim textWidth As Integer
        Dim textHeight As Integer
        Dim parent As Object
        ' Reset on each call so a result left over from an earlier use of this form is not
        ' reported again.
        _DialogResult = System.Windows.Forms.DialogResult.None
        Label1.Text = Text

        If (Caption.Length() <> 0) Then
            Me.Text = Caption
        Else
            Me.Text = My.Application.Info.Title
        End If

        If (Icon = MessageBoxIcon.None) Then
            ' With no icon, the label moves to the icon's left edge, which also narrows the width
            ' computed below.
            Label1.Left = PictureBox1.Left
        Else
            Select Case Icon
                Case MessageBoxIcon.Information
                    PictureBox1.Image = System.Drawing.SystemIcons.Asterisk.ToBitmap
                Case MessageBoxIcon.Error
                    PictureBox1.Image = System.Drawing.SystemIcons.Error.ToBitmap
                Case MessageBoxIcon.Warning
                    PictureBox1.Image = System.Drawing.SystemIcons.Exclamation.ToBitmap
                Case MessageBoxIcon.Question
                    PictureBox1.Image = System.Drawing.SystemIcons.Question.ToBitmap
            End Select
        End If

        ' Buttons are filled from the right: btn3 is always used, and btn1 and, for OK, btn2 are
        ' hidden when fewer than three are needed.
        Select Case Buttons
            Case MessageBoxButtons.AbortRetryIgnore
                btn1.Text = "Abort"
                btn1.DialogResult = System.Windows.Forms.DialogResult.Abort
                btn2.Text = "Retry"
                btn2.DialogResult = System.Windows.Forms.DialogResult.Retry
                btn3.Text = "Ignore"
                btn3.DialogResult = System.Windows.Forms.DialogResult.Ignore

            Case MessageBoxButtons.OK
                btn1.Visible = False
                btn2.Visible = False
                btn3.Text = "OK"
                btn3.DialogResult = System.Windows.Forms.DialogResult.OK

            Case MessageBoxButtons.OKCancel
                btn1.Visible = False
                btn2.Text = "OK"
                btn2.DialogResult = System.Windows.Forms.DialogResult.OK
                btn3.Text = "Cancel"
                btn3.DialogResult = System.Windows.Forms.DialogResult.Cancel

            Case MessageBoxButtons.RetryCancel
                btn1.Visible = False
                btn2.Text = "Retry"
                btn2.DialogResult = System.Windows.Forms.DialogResult.Retry
                btn3.Text = "Cancel"
                btn3.DialogResult = System.Windows.Forms.DialogResult.Cancel

            Case MessageBoxButtons.YesNo
                btn1.Visible = False
                btn2.Text = "Yes"
                btn2.DialogResult = System.Windows.Forms.DialogResult.Yes
                btn3.Text = "No"
                btn3.DialogResult = System.Windows.Forms.DialogResult.No

            Case MessageBoxButtons.YesNoCancel
                btn1.Text = "Yes"
                btn1.DialogResult = System.Windows.Forms.DialogResult.Yes
                btn2.Text = "No"
                btn2.DialogResult = System.Windows.Forms.DialogResult.No
                btn3.Text = "Cancel"
                btn3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        End Select

        ' Maps the requested default onto the physical buttons. For two-button sets, Button1
        ' selects btn2, Button2 selects btn3 and Button3 selects btn2. OK always selects btn3.
        Select Case defaultButton
            Case MessageBoxDefaultButton.Button1
                If Buttons = MessageBoxButtons.AbortRetryIgnore OrElse Buttons = MessageBoxButtons.YesNoCancel Then
                    Me.AcceptButton = btn1
                Else
                    Select Case Buttons
                        Case MessageBoxButtons.OKCancel, MessageBoxButtons.YesNo, MessageBoxButtons.RetryCancel
                            Me.AcceptButton = btn2
                        Case Else
                            Me.AcceptButton = btn3
                    End Select
                End If
            Case MessageBoxDefaultButton.Button2
                If Buttons = MessageBoxButtons.AbortRetryIgnore OrElse Buttons = MessageBoxButtons.YesNoCancel Then
                    Me.AcceptButton = btn2
                Else
                    Select Case Buttons
                        Case MessageBoxButtons.OKCancel, MessageBoxButtons.YesNo, MessageBoxButtons.RetryCancel
                            Me.AcceptButton = btn3
                        Case Else
                            Me.AcceptButton = btn3
                    End Select
                End If
            Case MessageBoxDefaultButton.Button3
                If Buttons = MessageBoxButtons.AbortRetryIgnore OrElse Buttons = MessageBoxButtons.YesNoCancel Then
                    Me.AcceptButton = btn3
                Else
                    Select Case Buttons
                        Case MessageBoxButtons.OKCancel, MessageBoxButtons.YesNo, MessageBoxButtons.RetryCancel
                            Me.AcceptButton = btn2
                        Case Else
                            Me.AcceptButton = btn3
                    End Select
                End If
        End Select

        ' Multi-line text moves the label up so it starts level with the icon.
        If Text.Contains(Chr(10)) OrElse Text.Contains(Chr(13)) Then
            Label1.Top = PictureBox1.Top
        End If

        ' For example, a label at left 60 and width 150 with a border width of 1 gives 60 + 150 +
        ' 30 + 2 = 242.
        textWidth = Label1.Left + Label1.Width + 30 + 2 * System.Windows.Forms.SystemInformation.BorderSize.Width

        ' Three-button sets get at least 330 with that border width, so 242 becomes 330.
        ' Two-button sets get at least 238, and OK alone gets no minimum.
        If Buttons = MessageBoxButtons.AbortRetryIgnore OrElse Buttons = MessageBoxButtons.YesNoCancel Then
            If textWidth < 328 + 2 * System.Windows.Forms.SystemInformation.BorderSize.Width Then
                textWidth = 328 + 2 * System.Windows.Forms.SystemInformation.BorderSize.Width
            End If
        ElseIf Buttons = MessageBoxButtons.OKCancel OrElse Buttons = MessageBoxButtons.YesNo OrElse Buttons = MessageBoxButtons.RetryCancel Then
            If textWidth < 236 + 2 * System.Windows.Forms.SystemInformation.BorderSize.Width Then
                textWidth = 236 + 2 * System.Windows.Forms.SystemInformation.BorderSize.Width
            End If
        End If

        Me.Width = textWidth

        ' The lower of the label's and icon's bottom edges. With CaptionHeight 23, Label1.Top 12
        ' and bottoms 40 and 44, the height is 23 + 12 + 44 + 60 = 139.
        textHeight = Math.Max((Label1.Top + Label1.Height), (PictureBox1.Top + PictureBox1.Height))
        Me.Height = System.Windows.Forms.SystemInformation.CaptionHeight + Label1.Top + textHeight + 60

        ' The owner is resolved to a control and held as Object, so its Left, Width, Top and
        ' Height are looked up late.
        parent = System.Windows.Forms.Control.FromHandle(Owner.Handle)
        ' Centres on the owner. With the owner at left 100 and width 800 and the dialog 330 wide,
        ' X = 100 + 470 / 2 = 335.
        Me.Location = New System.Drawing.Point(parent.Left + (parent.Width - Me.Width) / 2, parent.Top + (parent.Height - Me.Height) / 2)

        MyBase.Show(Owner)
    End Sub

    Private Sub dlgMessage_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Draws the chosen AcceptButton with the default-button border and gives it focus, so
        ' Enter activates it at once.
        Me.AcceptButton.NotifyDefault(True)
        CType(Me.AcceptButton, Button).Focus()
    End Sub

    Private Sub btn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1.Click
        _DialogResult = btn1.DialogResult
        Me.Close()
    End Sub

    Private Sub btn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn2.Click
        _DialogResult = btn2.DialogResult
        Me.Close()
    End Sub

    Private Sub btn3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn3.Click
        _DialogResult = btn3.DialogResult
        Me.Close()
    End Sub
End Class
