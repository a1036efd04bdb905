' Stands in for the outside control NumericTextBox.NumericTextBox (not served by any registry): a text
' box that takes only a number (decimal, or hexadecimal digits with Hexadecimal) and tells through
' IsTextValid whether its text lies between MinValue and MaxValue.
Imports System.Globalization

Namespace NumericTextBox

    Public Class NumericTextBox
        Inherits TextBox

        Private _LastGoodText As String = ""

        Public Property AllowDecimalPart As Boolean
        Public Property AllowNegativeNumber As Boolean
        Public Property DecimalPlaces As Integer
        Public Property Hexadecimal As Boolean
        Public Property MinValue As Decimal = Decimal.MinValue
        Public Property MaxValue As Decimal = Decimal.MaxValue
        ''' <summary>On leaving, text out of range is brought back to the nearest bound.</summary>
        Public Property VerifyOnLostFocus As Boolean

        ''' <summary>True when the text is a number between MinValue and MaxValue.</summary>
        Public ReadOnly Property IsTextValid As Boolean
            Get
                Dim v As Decimal
                Return TryGetValue(v) AndAlso v >= MinValue AndAlso v <= MaxValue
            End Get
        End Property

        Private Function TryGetValue(ByRef value As Decimal) As Boolean
            If Hexadecimal Then
                Dim l As Long
                If Not Long.TryParse(Text, NumberStyles.AllowHexSpecifier, CultureInfo.InvariantCulture, l) Then Return False
                value = l
                Return True
            End If
            Return Decimal.TryParse(Text, NumberStyles.AllowLeadingSign Or NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture, value)
        End Function

        ''' <summary>True when text could be, or could grow into, a number of the allowed kind.</summary>
        Private Function IsAcceptable(ByVal s As String) As Boolean
            If s.Length = 0 Then Return True
            Dim digits As String = If(Hexadecimal, "0123456789ABCDEFabcdef", "0123456789")
            Dim point As Boolean = False
            For i As Integer = 0 To s.Length - 1
                Dim c As Char = s(i)
                If digits.IndexOf(c) >= 0 Then Continue For
                If c = "-"c AndAlso i = 0 AndAlso AllowNegativeNumber AndAlso Not Hexadecimal Then Continue For
                If c = "."c AndAlso AllowDecimalPart AndAlso Not Hexadecimal AndAlso Not point Then
                    point = True
                    If s.Length - i - 1 > DecimalPlaces AndAlso DecimalPlaces > 0 Then Return False
                    Continue For
                End If
                Return False
            Next
            Return True
        End Function

        ''' <summary>Text that is not a number of the allowed kind, typed, pasted or set, is refused.</summary>
        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            If Not IsAcceptable(Text) Then
                Dim caret As Integer = Math.Max(0, SelectionStart - (Text.Length - _LastGoodText.Length))
                Text = _LastGoodText
                SelectionStart = Math.Min(caret, Text.Length)
                Return
            End If
            _LastGoodText = Text
            MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            If Not Char.IsControl(e.KeyChar) Then
                Dim s As String = Text.Remove(SelectionStart, SelectionLength).Insert(SelectionStart, e.KeyChar)
                If Not IsAcceptable(s) Then e.Handled = True
            End If
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            Dim v As Decimal
            If VerifyOnLostFocus AndAlso TryGetValue(v) AndAlso Not IsTextValid Then
                v = Math.Max(MinValue, Math.Min(MaxValue, v))
                Text = If(Hexadecimal, CLng(v).ToString("X"), v.ToString(CultureInfo.InvariantCulture))
            End If
            MyBase.OnLeave(e)
        End Sub
    End Class

End Namespace
