''' <summary>
''' A drop-down panel for choosing which of eight VC checkboxes apply to a named board variable,
''' whose integer value lists the checked numbers as decimal digits, with 0 meaning all eight.
''' SetPanel loads the boxes from a value, Show and Hide set bShowing and start tmrShow, and each
''' tick resizes the panel toward its open or closed height. Apply rebuilds the value from the boxes
''' and writes it to the board found through parentPanel's parent chain, then hides the panel.
''' </summary>
Public Class VcFilterSetPanel

    Private parentPanel As UNM3Panel
    Private bShowing As Boolean
    Private VarName As String

    Public Sub New(ByVal parent As UNM3Panel)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        parentPanel = parent

    End Sub
    Public Sub SetPanel(ByVal VarName As String, ByVal Value As Integer)

        ' Starting collapsed lets a following Show slide the panel open from zero height.
        Me.Height = 0
        Me.Visible = True
        Application.DoEvents()

        Me.VarName = VarName

        Dim sValue As String

        If Value = 0 Then
            For i As Integer = 1 To 8
                Me.GetControlByName("chkVC" & i).Checked = True
            Next
        Else
            sValue = Value.ToString

            Dim iUsed As New List(Of Integer)

            ' Each digit selects one box; for example, 358 checks boxes 3, 5 and 8, while a digit
            ' 0 or 9 matches no box.
            For i As Integer = 0 To sValue.Length - 1
                iUsed.Add(CInt(sValue.Substring(i, 1)))
            Next

            For i As Integer = 1 To 8
                Me.GetControlByName("chkVC" & i).Checked = iUsed.Contains(i)
            Next
        End If


    End Sub
    Public Overloads Sub Show()
        Me.BringToFront()
        bShowing = True
        tmrShow.Start()
    End Sub
    Public Overloads Sub Hide()
        bShowing = False
        tmrShow.Start()
    End Sub

    Private Sub tmrShow_Tick(sender As Object, e As EventArgs) Handles tmrShow.Tick

        If bShowing Then

            ' Grows 20 pixels per tick and is capped at 100, so a panel opened from zero is full
            ' after five ticks.
            If Me.Height < 100 Then
                If Me.Height + 20 <= 100 Then
                    Me.Height += 20
                Else
                    Me.Height = 100
                End If
            Else
                tmrShow.Stop()
            End If
        Else
            If Me.Height > 0 Then
                Me.Height -= 20
            Else
                tmrShow.Stop()
            End If
        End If

    End Sub
    Private Function GetControlByName(ByVal Name As String) As CheckBox
        Dim objField As System.Reflection.FieldInfo

        ' Looks up the designer's underscore-prefixed backing field for the named checkbox, and
        ' returns Nothing when no such field exists.
        objField = Me.GetType().GetField("_" & Name, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.IgnoreCase)

        If objField Is Nothing Then Return Nothing

        Return DirectCast(objField.GetValue(Me), CheckBox)
    End Function

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Hide()
    End Sub
    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click

        Dim iCheckedCount As Integer
        ' The loop exits at the first checked box, so the count only shows whether any box is
        ' checked.
        For i As Integer = 1 To 8
            If Me.GetControlByName("chkVC" & i).Checked Then
                iCheckedCount += 1
                Exit For
            End If
        Next

        If iCheckedCount = 0 Then
            MsgBox("At least one VC must be checked.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim board As MyClasses.Mainframe.Board = parentPanel.ParentSlotPanel.ParentManager.ParentMainframe.AssociatedFrame.GetBoard(parentPanel.ParentSlotPanel.BoardLocation)

        Me.Cursor = Cursors.WaitCursor
        parentPanel.Enabled = False

        Dim sValue As String = ""
        ' Digits are appended in ascending order; for example, boxes 2 and 5 give "25", which
        ' becomes 25.
        For i As Integer = 1 To 8
            If Me.GetControlByName("chkVC" & i).Checked Then
                sValue &= CStr(i)
            End If
        Next

        ' Collapsing all eight to 0 matches the way SetPanel reads 0.
        If sValue = "12345678" Then
            sValue = "0"
        End If

        Dim Value As Integer = CInt(sValue)

        Try
            ' A failed write is reported in a message, and the cursor and parent panel are still
            ' restored afterwards.
            board.Variables(VarName).Set(Value, True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

        Me.Cursor = Cursors.Default
        parentPanel.Enabled = True

        Me.Hide()

    End Sub

End Class
