''' <summary>
''' Edits the program's user list. The caller fills dgvUsers (Username, AccessType, Password) and,
''' after OK, rebuilds the users from the rows.
''' </summary>
Public Class dlgSecurityManagement

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Dim i As Integer = dgvUsers.Rows.Add(New String() {"", "Read", ""})
        dgvUsers.CurrentCell = dgvUsers.Rows(i).Cells("Username")
        dgvUsers.BeginEdit(True)
    End Sub

    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        For Each row As DataGridViewRow In dgvUsers.SelectedRows
            dgvUsers.Rows.Remove(row)
        Next
    End Sub

    Private Sub dlgSecurityManagement_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        ' The user types are spelled Admin/Operator as well as Full/Read; the grid offers Full/Read.
        If Not Visible Then Exit Sub
        For Each row As DataGridViewRow In dgvUsers.Rows
            Dim Cell As DataGridViewCell = row.Cells("AccessType")
            If CStr(Cell.Value) = "Admin" Then
                Cell.Value = "Full"
            ElseIf CStr(Cell.Value) = "Operator" Then
                Cell.Value = "Read"
            End If
        Next
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        dgvUsers.EndEdit()
        ' Every user needs a name and a password, and a name may stand only once, so a login
        ' always finds one user.
        Dim Names As New List(Of String)
        For Each row As DataGridViewRow In dgvUsers.Rows
            Dim Name As String = CStr(row.Cells("Username").Value)
            Dim Problem As String = Nothing
            If String.IsNullOrEmpty(Name) OrElse String.IsNullOrEmpty(CStr(row.Cells("Password").Value)) Then
                Problem = "Every user needs a username and a password."
            ElseIf Names.Contains(Name) OrElse Name = SyremexUsername Then
                Problem = "The username """ & Name & """ is already taken."
            End If
            If Problem IsNot Nothing Then
                MsgBox(Problem, MsgBoxStyle.Exclamation)
                dgvUsers.CurrentCell = row.Cells("Username")
                DialogResult = DialogResult.None
                Exit Sub
            End If
            Names.Add(Name)
        Next
    End Sub

End Class
