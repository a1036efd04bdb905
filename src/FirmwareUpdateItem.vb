''' <summary>
''' Shows one firmware component as an LED image with name, current and available revision labels,
''' then sizes itself to its widest label; with no available revision the LED is hidden and labels
''' move to the left edge.
''' </summary>
Public Class FirmwareUpdateItem
    Public Sub SetItem(ByVal Image As Image, ByVal Name As String, ByVal CurrentRev As String, ByVal AvailableRev As String)
        pctLED.Image = Image
        lblName.Text = Name
        lblCurrentRevision.Text = CurrentRev
        lblAvailableRevision.Text = AvailableRev

        If AvailableRev.Length = 0 Then
            lblName.Left = 3
            lblCurrentRevision.Left = 3
            lblAvailableRevision.Left = 3

            pctLED.Visible = False
        End If

        Dim Max As Integer

        If lblName.Right > Max Then
            Max = lblName.Right
        End If

        If lblCurrentRevision.Right > Max Then
            Max = lblCurrentRevision.Right
        End If

        If lblAvailableRevision.Right > Max Then
            Max = lblAvailableRevision.Right
        End If

        ' Width is the rightmost label edge plus 3, e.g. right edges 80, 95 and 60 give 98.
        Me.Width = Max + 3
    End Sub
End Class
