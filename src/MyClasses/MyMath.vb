Imports System.Globalization
Imports System.Runtime.CompilerServices

Namespace Global.MyClasses

    ''' <summary>Byte and number helpers for the frames' binary files (least significant byte first).</summary>
    Public Module MyMath

        ''' <summary>The high byte (msb True) or the low byte of value.</summary>
        <Extension()> _
        Public Function GetBytesFromUInt16(ByVal value As UInt16, ByVal msb As Boolean) As Byte
            Return If(msb, CByte(value >> 8), CByte(value And &HFFUS))
        End Function

        ''' <summary>Byte index of value, 0 the least significant, 3 the most.</summary>
        <Extension()> _
        Public Function GetBytesFromUInt32(ByVal value As UInt32, ByVal index As Integer) As Byte
            Return CByte((value >> (8 * index)) And &HFFUI)
        End Function

        ''' <summary>The 16-bit number of a high and a low byte.</summary>
        Public Function FormatUInt16(ByVal msb As Byte, ByVal lsb As Byte) As UInt16
            Return CUShort((CUShort(msb) << 8) Or lsb)
        End Function

        ''' <summary>A number written with a dot before the decimals, whatever the PC's culture.</summary>
        Public Function CDecimal(ByVal value As String) As Decimal
            Return Decimal.Parse(value.Trim, NumberStyles.Float, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' value in binary-coded decimal over digits digits, two per byte, most significant byte
        ''' first (ToBCDbytes(35, 2) is {&amp;H35}).
        ''' </summary>
        Public Function ToBCDbytes(ByVal value As Integer, ByVal digits As Integer) As Byte()
            Dim text As String = Math.Abs(value).ToString.PadLeft(digits + (digits Mod 2), "0"c)
            Dim result((text.Length \ 2) - 1) As Byte
            For i As Integer = 0 To result.Length - 1
                result(i) = CByte((Val(text(2 * i)) << 4) Or Val(text(2 * i + 1)))
            Next
            Return result
        End Function

    End Module

    ''' <summary>Reads numbers stored most significant byte first.</summary>
    Public Class BigEndianBitConverter

        Public Shared Function ToUInt16(ByVal value As Byte(), ByVal startIndex As Integer) As UInt16
            Return CUShort((CUShort(value(startIndex)) << 8) Or value(startIndex + 1))
        End Function

        Public Shared Function ToUInt32(ByVal value As Byte(), ByVal startIndex As Integer) As UInt32
            Return (CUInt(value(startIndex)) << 24) Or (CUInt(value(startIndex + 1)) << 16) Or (CUInt(value(startIndex + 2)) << 8) Or value(startIndex + 3)
        End Function

    End Class

    ''' <summary>Colours that tell apart the items of a chart.</summary>
    Public Class ColorGenerator

        ''' <summary>
        ''' count colours spread around the colour wheel; light gives pale tones (for a light
        ''' background), otherwise deep ones.
        ''' </summary>
        Public Shared Function Generate(ByVal count As Integer, ByVal light As Boolean) As Color()
            Dim colors(count - 1) As Color
            For i As Integer = 0 To count - 1
                ' The golden angle keeps neighbours far apart on the wheel.
                Dim hue As Double = (i * 137.508) Mod 360
                Dim brightness As Double = If(light, 0.75, 0.45) + If(i Mod 2 = 0, 0, 0.1)
                colors(i) = FromHsl(hue, 0.65, brightness)
            Next
            Return colors
        End Function

        Private Shared Function FromHsl(ByVal h As Double, ByVal s As Double, ByVal l As Double) As Color
            Dim c As Double = (1 - Math.Abs(2 * l - 1)) * s
            Dim x As Double = c * (1 - Math.Abs((h / 60) Mod 2 - 1))
            Dim m As Double = l - c / 2
            Dim r, g, b As Double
            Select Case CInt(Math.Floor(h / 60))
                Case 0 : r = c : g = x
                Case 1 : r = x : g = c
                Case 2 : g = c : b = x
                Case 3 : g = x : b = c
                Case 4 : r = x : b = c
                Case Else : r = c : b = x
            End Select
            Return Color.FromArgb(CInt((r + m) * 255), CInt((g + m) * 255), CInt((b + m) * 255))
        End Function

    End Class

End Namespace
