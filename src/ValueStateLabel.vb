' Shows a value as centered text over a green bar whose length gives the value's share of a
' maximum, and switches to yellow on red when the value text contains "!". Both SetState overloads
' strip the "!" marks, set the colours, parse a number into _Value and call Invalidate.
' OnPaintBackground then draws the sunken border, the bar and the text, so all drawing happens in
' the background pass.
Imports MyClasses.Mainframe.TextFile.TextFileVariable
Public Class ValueStateLabel
    Inherits Control

    ''' <summary>
    ''' The control colour lightened by 8 per channel. The paint code compares BackColor against it
    ''' to decide whether a bar may be drawn, so the alarm colours suppress the bar.
    ''' </summary>
    Protected Friend NormalColor As Color = Color.FromArgb(SystemColors.Control.R + 8, SystemColors.Control.G + 8, SystemColors.Control.B + 8)
    Private _VarName As String

    Private _Value As Double = Double.NaN
    Private _MaxValue As Double

    Public Property VarName() As String
        Get
            Return _VarName
        End Get
        Set(ByVal value As String)
            _VarName = value
        End Set
    End Property

    ''' <summary>
    ''' The unit is appended only when it is not empty, "U" or "Nr" and the whole text parses;
    ''' otherwise the first space-separated word supplies the number. Example: CurrentValue "!12.5!"
    ''' with unit "V" becomes yellow-on-red "12.5 V" with _Value 12.5.
    ''' </summary>
    Public Sub SetState(ByVal var As MyClasses.Mainframe.Board.MenuVariable, ByVal maxValue As Double)
        If Not var.CurrentValue.Trim.Contains("!") Then
            BackColor = NormalColor
            ForeColor = SystemColors.WindowText
        Else
            BackColor = Color.Red
            ForeColor = Color.Yellow
        End If
        Text = var.CurrentValue.Trim.Trim("!"c)

        If var.Unit.Length > 0 AndAlso var.Unit <> "U" AndAlso var.Unit <> "Nr" AndAlso IsNumeric(Text) Then
            _Value = Double.Parse(Text, Globalization.NumberStyles.Float, New Globalization.CultureInfo("En-US"))
            Text &= " " & var.Unit
        ElseIf Text.Split(" "c).Length > 1 Then
            Dim numText As String = Text.Split(" "c)(0)
            If IsNumeric(numText) Then
                _Value = Double.Parse(numText, Globalization.NumberStyles.Float, New Globalization.CultureInfo("En-US"))
            Else
                _Value = Double.NaN
            End If
        Else
            _Value = Double.NaN
        End If

        _MaxValue = maxValue
        Invalidate()
    End Sub

    Private OnRangeSegmentColor As Color = Color.FromArgb(55, 217, 60)
    ''' <summary>
    ''' Takes the number from the first space-separated word when there are several, and from the
    ''' whole text otherwise. Anything that does not parse leaves _Value as NaN, which hides the
    ''' bar.
    ''' </summary>
    Public Sub SetState(ByVal value As String, ByVal maxValue As Double)
        If Not value.Trim.Contains("!") Then
            BackColor = NormalColor
            ForeColor = SystemColors.WindowText
        Else
            BackColor = Color.Red
            ForeColor = Color.Yellow
        End If
        Text = value.Trim.Trim("!"c)
        If Text.Split(" "c).Length > 1 Then
            Dim numText As String = Text.Split(" "c)(0)

            If IsNumeric(numText) Then
                Me._Value = Double.Parse(numText, Globalization.NumberStyles.Float, New Globalization.CultureInfo("En-US"))
            Else
                Me._Value = Double.NaN
            End If
        Else
            If IsNumeric(Text) Then
                Me._Value = Double.Parse(Text, Globalization.NumberStyles.Float, New Globalization.CultureInfo("En-US"))
            Else
                Me._Value = Double.NaN
            End If
        End If

        _MaxValue = maxValue

        Invalidate()
    End Sub

    Protected Overrides Sub OnPaintBackground(ByVal pevent As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(pevent)

        Dim grayPen As Pen = New Pen(Color.FromArgb(160, 160, 160))
        pevent.Graphics.DrawLine(grayPen, 0, Height - 1, 0, 0)
        pevent.Graphics.DrawLine(grayPen, 0, 0, Width - 1, 0)
        grayPen.Dispose()

        Dim whitePen As Pen = New Pen(Brushes.White)
        pevent.Graphics.DrawLine(whitePen, Width - 1, 0, Width - 1, Height - 1)
        pevent.Graphics.DrawLine(whitePen, Width - 1, Height - 1, 0, Height - 1)
        whitePen.Dispose()


        If Not Double.IsNaN(_Value) Then
            Dim valueRowNumber As Integer
            ' The bar width scales Width - 6 pixels by _Value / _MaxValue and is capped at that
            ' width. Example: Width 106, _Value 25 and _MaxValue 100 give 25 pixels. A zero
            ' maximum or a zero or negative value gives no bar.
            Select Case _MaxValue
                Case 0
                    valueRowNumber = 0
                Case Else
                    valueRowNumber = CInt((Width - 6) * _Value / _MaxValue)
            End Select


            If valueRowNumber > Width - 6 Then
                valueRowNumber = Width - 6
            End If

            If valueRowNumber > 0 AndAlso BackColor = NormalColor AndAlso Not Double.IsNaN(_Value) Then
                Dim r As Rectangle = New Rectangle(1, 1, valueRowNumber, Height - 1)
                Using b As Brush = New SolidBrush(OnRangeSegmentColor)
                    pevent.Graphics.FillRectangle(b, r)
                End Using
            End If
        End If

        Dim sf As StringFormat = New StringFormat()
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center

        Dim textBrush As SolidBrush
        If Enabled Then
            textBrush = New SolidBrush(ForeColor)
        Else
            ' Disabled text keeps ForeColor but at alpha 180, so it is drawn partly transparent.
            textBrush = New SolidBrush(Color.FromArgb(180, ForeColor))
        End If

        pevent.Graphics.DrawString(Text, Font, textBrush, ClientRectangle, sf)
        textBrush.Dispose()
        sf.Dispose()
    End Sub

    ''' <summary>
    ''' Parses with en-US rules and NumberStyles.Float, so "12.5" and "1e3" count as numbers but
    ''' "1,000" and "12,5" do not, whatever the user's culture. The Double.Parse calls above use the
    ''' same culture and style, so anything accepted here parses there too.
    ''' </summary>
    Protected Friend Function IsNumeric(ByVal value As String) As Boolean
        Dim result As Double
        Return Double.TryParse(value, Globalization.NumberStyles.Float, New Globalization.CultureInfo("En-US"), result)
    End Function

End Class
