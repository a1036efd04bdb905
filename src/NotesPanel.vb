' Edits a rich-text note stored remotely as /user_flash/notes.rtf, reached through the parent
' manager's associated frame. Download waits for the manager to finish refreshing, fetches the
' file and loads it into RichTextBox1. The Save button writes the editor's RTF back, or deletes
' the remote file when the editor is empty. FillingTextBox stops loading from marking the note as
' changed, and tsbSave's Enabled state doubles as the unsaved-changes flag. Both transfers show a
' progress dialog and disable the manager's menu, then restore both at the shared [Stop] label.
Imports System.IO
Imports MyControls

Public Class NotesPanel
    Private _ParentManager As frmManager
    Private _ReadOnly As Boolean = False
    ''' <summary>
    ''' True only while Download is loading bytes into RichTextBox1, so the TextChanged handler does
    ''' not treat the load as an edit.
    ''' </summary>
    Private FillingTextBox As Boolean

    Public Sub New(parent As frmManager)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _ParentManager = parent
    End Sub

    Public Property [ReadOnly] As Boolean
        Get
            Return _ReadOnly
        End Get
        Set(value As Boolean)
            _ReadOnly = value
            ' Disabling the whole toolstrip greys out save, undo, redo and bullets together; the
            ' context menu is left as it is.
            ToolStrip1.Enabled = Not value
            RichTextBox1.ReadOnly = value
        End Set
    End Property

    ''' <summary>
    ''' Save is enabled by TextChanged, disabled when a save starts, and re-enabled when a save
    ''' fails or is cancelled, so its state tracks unsaved edits.
    ''' </summary>
    Public ReadOnly Property NotesNotSaved As Boolean
        Get
            Return tsbSave.Enabled
        End Get
    End Property

    Public Sub Download()
        Me.Cursor = Cursors.WaitCursor

        ' Display a message to let us know what is being performed
        Dim dlg As New dlgConnecting

        ' Centres the dialog over the manager; e.g. manager Left 100 and Width 800 with dialog
        ' Width 300 gives 100 + 250 = 350.
        dlg.Left = _ParentManager.Left + (_ParentManager.Width - dlg.Width) / 2
        dlg.Top = _ParentManager.Top + (_ParentManager.Height - dlg.Height) / 2

        dlg.lbl.Text = "Reading notes ..."
        dlg.PictureBox1.Image = My.Resources.download

        dlg.Show(_ParentManager)
        _ParentManager.DisableMenu()

        Application.DoEvents()

        ' Pumps messages until the manager's refresh ends, so the download never overlaps it.
        Do
            Application.DoEvents()
        Loop Until Not _ParentManager.Refreshing

        Dim frame = _ParentManager.ParentMainframe.AssociatedFrame
        Dim Data As Byte()
        Do
            Try
                ' Read notes file
                Data = frame.DownloadFile("/user_flash/notes.rtf")
                Exit Do
            Catch ex As Exception
                ' An error whose text contains "[550]" is taken as a missing file and exits
                ' quietly, leaving the editor unchanged. Other errors offer Retry, and Cancel also
                ' skips loading.
                If ex.Message.Contains("[550]") = True Then
                    GoTo [Stop] ' file does not exist
                ElseIf CMessageBox.Show(ex.Message, _ParentManager.Text, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                    GoTo [Stop]
                End If
            End Try
        Loop

        ' Set before LoadFile so the TextChanged it raises does not enable Save; the flag is
        ' cleared on both the success and the failure path.
        FillingTextBox = True
        Dim ms As New MemoryStream(Data)
        Try
            RichTextBox1.LoadFile(ms, RichTextBoxStreamType.RichText)
        Catch ex As Exception
            FillingTextBox = False
            CMessageBox.Show(ex.Message, _ParentManager.Text)
            GoTo [Stop]
        End Try
        FillingTextBox = False

' Every path reaches this label, including success, so the cursor, menu and dialog are restored
' each time.
[Stop]:
        Me.Cursor = Cursors.Default
        _ParentManager.EnableMenu()
        dlg.Close()
    End Sub

    Private Sub tsbSave_Click(sender As Object, e As EventArgs) Handles tsbSave.Click
        ' Disabled first so a second click cannot start another save; each failure path re-enables
        ' it so the note stays marked unsaved.
        tsbSave.Enabled = False

        Me.Cursor = Cursors.WaitCursor

        ' Display a message to let us know what is being performed
        Dim dlg As New dlgConnecting

        dlg.Left = _ParentManager.Left + (_ParentManager.Width - dlg.Width) / 2
        dlg.Top = _ParentManager.Top + (_ParentManager.Height - dlg.Height) / 2

        dlg.lbl.Text = "Saving notes ..."
        dlg.PictureBox1.Image = My.Resources.download

        dlg.Show(_ParentManager)
        _ParentManager.DisableMenu()

        Application.DoEvents()

        Dim ms As New MemoryStream
        Try
            RichTextBox1.SaveFile(ms, RichTextBoxStreamType.RichText)
        Catch ex As Exception
            tsbSave.Enabled = True
            CMessageBox.Show(ex.Message, _ParentManager.Text)
            GoTo [Stop]
        End Try

        Dim frame = _ParentManager.ParentMainframe.AssociatedFrame
        ' TextLength is used as a Boolean: any nonzero length uploads, and zero deletes the remote
        ' file instead of uploading an empty document.
        If RichTextBox1.TextLength Then
            Do
                Try
                    frame.UploadData(ms.ToArray, "/user_flash/notes.rtf", Nothing)
                    Exit Do
                Catch ex As Exception
                    If CMessageBox.Show(ex.Message, _ParentManager.Text, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                        tsbSave.Enabled = True
                        GoTo [Stop]
                    End If
                End Try
            Loop
        Else
            Do
                Try
                    frame.DeleteFile("/user_flash/notes.rtf", True)
                    Exit Do
                Catch ex As Exception
                    ' A "[550]" error on delete means the file is already absent, which counts as
                    ' a successful save.
                    If ex.Message.Contains("[550]") = False Then
                        If CMessageBox.Show(ex.Message, _ParentManager.Text, MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) <> DialogResult.Retry Then
                            tsbSave.Enabled = True
                            GoTo [Stop]
                        End If
                    Else
                        Exit Do                    ' file does not exist
                    End If
                End Try
            Loop
        End If

[Stop]:
        Me.Cursor = Cursors.Default
        _ParentManager.EnableMenu()
        dlg.Close()
    End Sub

    Private Sub tsbUndo_Click(sender As Object, e As EventArgs) Handles tsbUndo.Click, tsmiUndo.Click
        RichTextBox1.Undo()
        ' Refreshed after each step, so the button greys out once nothing is left to undo.
        tsbUndo.Enabled = RichTextBox1.CanUndo
    End Sub

    Private Sub tsbRedo_Click(sender As Object, e As EventArgs) Handles tsbRedo.Click
        RichTextBox1.Redo()
        tsbRedo.Enabled = RichTextBox1.CanRedo
    End Sub

    Private Sub tsbBullets_Click(sender As Object, e As EventArgs) Handles tsbBullets.Click
        RichTextBox1.SelectionBullet = tsbBullets.Checked
    End Sub

    Private Sub RichTextBox1_TextChanged(sender As Object, e As EventArgs) Handles RichTextBox1.TextChanged
        If FillingTextBox = False Then
            tsbSave.Enabled = True
            tsbUndo.Enabled = RichTextBox1.CanUndo
            tsbRedo.Enabled = RichTextBox1.CanRedo
        End If
    End Sub

    Private Sub ContextMenuStrip1_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        tsmiUndo.Enabled = RichTextBox1.CanUndo
        ' Lengths convert to Boolean, so these items are enabled only when the selection is
        ' non-empty.
        tsmiCut.Enabled = RichTextBox1.SelectedText.Length
        tsmiCopy.Enabled = RichTextBox1.SelectedText.Length
        tsmiPaste.Enabled = My.Computer.Clipboard.ContainsText()
        tsmiDelete.Enabled = RichTextBox1.SelectedText.Length
        tsmiSelectAll.Enabled = RichTextBox1.TextLength
    End Sub

    Private Sub tsmiCut_Click(sender As Object, e As EventArgs) Handles tsmiCut.Click
        RichTextBox1.Cut()
    End Sub

    Private Sub tsmiCopy_Click(sender As Object, e As EventArgs) Handles tsmiCopy.Click
        RichTextBox1.Copy()
    End Sub

    Private Sub tsmiPaste_Click(sender As Object, e As EventArgs) Handles tsmiPaste.Click
        RichTextBox1.Paste()
    End Sub

    Private Sub tsmiDelete_Click(sender As Object, e As EventArgs) Handles tsmiDelete.Click
        ' Replacing the selection with an empty string removes it without touching the clipboard,
        ' unlike Cut.
        RichTextBox1.SelectedText = ""
    End Sub

    Private Sub tsmiSelectAll_Click(sender As Object, e As EventArgs) Handles tsmiSelectAll.Click
        RichTextBox1.SelectAll()
    End Sub
End Class
