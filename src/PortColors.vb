''' <summary>
''' Hands out colors from one shared palette of 17 entries in round-robin order, so every caller
''' draws from the same sequence. Reset makes the next call return the first color again.
''' </summary>
Public Class PortColors

    Private Shared Colors() As Color = {Color.DarkOrange, Color.Green, Color.Blue, Color.Red, Color.DodgerBlue, _
                                        Color.Teal, Color.HotPink, Color.Brown, Color.DarkTurquoise, Color.LimeGreen, _
                                        Color.FromArgb(Color.Gold.A, Color.Gold.R - 15, Color.Gold.G - 15, Color.Gold.B), Color.Fuchsia, Color.Peru, Color.DarkViolet, Color.Tan, _
                                        Color.Olive, Color.Purple}
    Private Shared index As Integer = 0

    Public Shared Sub Reset()
        index = 0
    End Sub

    Public Shared Function GetNextColor() As Color

        ' index counts the colors handed out in the current pass. Once all 17 are used it wraps to
        ' 1, so the call after Purple returns Colors(0) again.
        If index < Colors.Length Then
            index += 1
        Else
            index = 1
        End If
        Return Colors(index - 1)

    End Function

End Class
