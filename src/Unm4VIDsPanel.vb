Public Class Unm4VIDsPanel
    Private bMouseDown As Boolean
    Private MouseLoc As Point

    Public Class myItem
        Public Property Tag As Integer
        Public Property Text As String

        Public Overrides Function ToString() As String
            ' The ListBox shows this text.
            Return Text
        End Function
    End Class

    Public Property VIDs As New List(Of Integer)

    Public Shadows Property Visible() As Boolean
        Get
            Return MyBase.Visible()
        End Get
        Set(ByVal value As Boolean)
            ' The list is rebuilt from VIDs every time the panel is shown, with each Tag set to
            ' the item's index in VIDs.
            If value = True Then
                'Pour initialiser le lsbVIDs
                lsbVIDs.Items.Clear()
                For i As Integer = 0 To VIDs.Count - 1
                    Dim item = New myItem
                    item.Text = VIDs(i)
                    item.Tag = i
                    lsbVIDs.Items.Add(item)
                Next
            End If

            MyBase.Visible() = value
        End Set
    End Property

    Private Sub pnlTop_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlTop.MouseDown
        If e.Button = MouseButtons.Left Then
            Me.Cursor = Cursors.SizeAll
            Me.BringToFront()
            bMouseDown = True
            MouseLoc = e.Location
        End If
    End Sub

    Private Sub pnlTop_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlTop.MouseMove
        If bMouseDown = True Then
            ' e.Location is relative to pnlTop, which moves with the panel, so the offset is the
            ' drag distance: grabbed at (50,10), now at (60,12), the panel moves by (10,2).
            Me.Location += e.Location - MouseLoc
        End If
    End Sub

    Private Sub pnlTop_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlTop.MouseUp
        bMouseDown = False
        Me.Cursor = Cursors.Default

        'Pour replacer dans le bon plan
        If Me.Top < 0 Then : Me.Top = 0 : End If
        If Me.Left < 0 Then : Me.Left = 0 : End If
        If Me.Right > Me.Parent.Width Then : Me.Left = Me.Parent.Width - Me.Width : End If
        If Me.Bottom > Me.Parent.Height Then : Me.Top = Me.Parent.Height - Me.Height : End If
    End Sub

    Private Sub lsbVIDs_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lsbVIDs.SelectedIndexChanged
        'On active les boutons de traitement
        btnEdit.Enabled = lsbVIDs.SelectedIndex <> -1
        ' Remove stays disabled while only one entry is left, so this button never empties the
        ' list.
        btnRemove.Enabled = lsbVIDs.SelectedIndex <> -1 AndAlso lsbVIDs.Items.Count > 1
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        'On trouve un VID qui n'existe pas déjà dans la liste
        Dim iFound As Integer
        ' Picks the lowest value from 1 to 4096 not yet listed; if all are taken, the loop ends
        ' with iFound = 4097.
        For iFound = 1 To 4096
            Dim bFound As Boolean = False
            For Each item As myItem In lsbVIDs.Items
                If CDbl(item.Text) = iFound Then
                    bFound = True
                    Exit For
                End If
            Next
            If Not bFound Then : Exit For : End If
        Next
        ntbAdd.Text = iFound

        'On modifie l'interface pour qu'elle soit prête à entrer la valeur
        ntbAdd.Visible = True
        btnAddOk.Visible = True
    End Sub

    Private Sub ntbAdd_TextChanged(sender As Object, e As EventArgs) Handles ntbAdd.TextChanged
        'Pour activer le bouton OK
        btnAddOk.Enabled = ntbAdd.IsTextValid
    End Sub

    Private Sub btnAddOk_Click(sender As Object, e As EventArgs) Handles btnAddOk.Click
        'On ajoute la nouvelle entrée
        Dim item = New myItem
        item.Text = ntbAdd.Text
        ' Tag is taken before VIDs.Add, so it equals the index the new value gets in VIDs.
        item.Tag = VIDs.Count
        lsbVIDs.Items.Add(item)

        'On remet l'interface dans sa forme initiale
        ntbAdd.Visible = False
        btnAddOk.Visible = False

        'On ajoute la valeur dans VIDs
        VIDs.Add(ntbAdd.Text)
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        'On garnit ntbEdit avec la valeur actuelle
        ntbEdit.Text = CType(lsbVIDs.SelectedItem, myItem).Text

        'On modifie l'interface pour permettre la modification
        ntbEdit.Visible = True
        btnEditOk.Visible = True
    End Sub

    Private Sub ntbEdit_TextChanged(sender As Object, e As EventArgs) Handles ntbEdit.TextChanged
        'Pour activer le bouton OK
        btnEditOk.Enabled = ntbEdit.IsTextValid
    End Sub

    Private Sub btnEditOk_Click(sender As Object, e As EventArgs) Handles btnEditOk.Click
        'On remplace l'entrée sélectionnée
        Dim index As Integer = lsbVIDs.SelectedIndex
        Dim myItemOld As myItem = lsbVIDs.Items(index)
        Dim item = New myItem
        item.Text = ntbEdit.Text
        ' Keeping the old Tag keeps the link to the same slot in VIDs.
        item.Tag = myItemOld.Tag
        ' The item is replaced rather than changed in place, because the ListBox does not redraw
        ' an item whose Text changes.
        lsbVIDs.Items.RemoveAt(index)
        lsbVIDs.Items.Insert(index, item)

        'On remet l'interface dans sa forme initiale
        ntbEdit.Visible = False
        btnEditOk.Visible = False

        'On modifie la valeur dans VIDs
        VIDs(myItemOld.Tag) = ntbEdit.Text
    End Sub

    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        'On enlève la valeur dans VIDs
        Dim item As myItem = lsbVIDs.Items(lsbVIDs.SelectedIndex)
        ' The slot is set to 0 instead of being removed so that the Tags of the other items still
        ' point at their own slots in VIDs.
        VIDs(item.Tag) = 0

        'On enlève la bonne entrée
        lsbVIDs.Items.RemoveAt(lsbVIDs.SelectedIndex)
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        'Pour signaler à la forme principale qu'il y a mise à jour des VIDs
        RaiseEvent ApplyButtonClick()
    End Sub

    Private Sub imbClose_Click(sender As Object, e As EventArgs) Handles imbClose.Click
        Me.Visible = False
    End Sub

    Public Event ApplyButtonClick()
End Class
