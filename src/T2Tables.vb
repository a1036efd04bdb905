''' <summary>
''' Holds fixed lookup tables and serves them through shared functions that turn text keys into
''' array indexes. FFT mode strings become row numbers through FFTmodeList.IndexOf, and guard
''' interval strings become column numbers through GiList.IndexOf, so the order of those two lists
''' must match the row and column layout of every table. A key missing from a list yields index -1,
''' and any table access with it throws IndexOutOfRangeException. Combinations with no value are
''' marked "NA", -1 or 0, depending on the table. Nothing is written after initialisation, so calls
''' can come in any order.
''' </summary>
Public Class T2Tables

    ''' <summary>
    ''' The position in this list is the column index used by the pilot pattern and frame length
    ''' tables; for example, "19/256" maps to column 3.
    ''' </summary>
    Private Shared GiList As New List(Of String) From {"1/128", "1/32", "1/16", "19/256", "1/8", "19/128", "1/4"}
    ''' <summary>
    ''' The position in this list is the row index for every table keyed by FFT mode; for example,
    ''' "8k Extended" maps to row 4.
    ''' </summary>
    Private Shared FFTmodeList As New List(Of String) From {"1k", "2k", "4k", "8k", "8k Extended", "16k", "16k Extended", "32k", "32k Extended"}

    ''' <summary>
    ''' Holds one comma-separated string per FFT mode row, with entries kept in GiList order, which
    ''' GetGuardIntervals splits on demand.
    ''' </summary>
    Private Shared GuardIntervals() As String = {
        "1/16,1/8,1/4",
        "1/32,1/16,1/8,1/4",
        "1/32,1/16,1/8,1/4",
        "1/128,1/32,1/16,19/256,1/8,19/128,1/4",
        "1/128,1/32,1/16,19/256,1/8,19/128,1/4",
        "1/128,1/32,1/16,19/256,1/8,19/128,1/4",
        "1/128,1/32,1/16,19/256,1/8,19/128,1/4",
        "1/128,1/32,1/16,19/256,1/8,19/128",
        "1/128,1/32,1/16,19/256,1/8,19/128"}

    ''' <summary>
    ''' Each cell is "NA" or a comma-separated list of pattern names; wherever PP8 appears it is
    ''' last, which the Lite trimming in GetSisoPilotPatterns relies on.
    ''' </summary>
    Private Shared SisoPilotPatterns(,) As String = {
        {"NA", "NA", "PP4,PP5", "NA", "PP2,PP3", "NA", "PP1"},
        {"NA", "PP4,PP7", "PP4,PP5", "NA", "PP2,PP3", "NA", "PP1"},
        {"NA", "PP4,PP7", "PP4,PP5", "NA", "PP2,PP3", "NA", "PP1"},
        {"PP7", "PP4,PP7", "PP4,PP5,PP8", "PP4,PP5,PP8", "PP2,PP3,PP8", "PP2,PP3,PP8", "PP1,PP8"},
        {"PP7", "PP4,PP7", "PP4,PP5,PP8", "PP4,PP5,PP8", "PP2,PP3,PP8", "PP2,PP3,PP8", "PP1,PP8"},
        {"PP7", "PP4,PP6,PP7", "PP2,PP4,PP5,PP8", "PP2,PP4,PP5,PP8", "PP2,PP3,PP8", "PP2,PP3,PP8", "PP1,PP8"},
        {"PP7", "PP4,PP6,PP7", "PP2,PP4,PP5,PP8", "PP2,PP4,PP5,PP8", "PP2,PP3,PP8", "PP2,PP3,PP8", "PP1,PP8"},
        {"PP7", "PP4,PP6", "PP2,PP4,PP8", "PP2,PP4,PP8", "PP2,PP8", "PP2,PP8", "NA"},
        {"PP7", "PP4,PP6", "PP2,PP4,PP8", "PP2,PP4,PP8", "PP2,PP8", "PP2,PP8", "NA"}}

    ''' <summary>
    ''' Uses the same layout and PP8-last ordering as the SISO table, with more "NA" cells.
    ''' </summary>
    Private Shared MisoPilotPatterns(,) As String = {
        {"NA", "NA", "PP3", "NA", "PP1", "NA", "NA"},
        {"NA", "PP4,PP5", "PP3", "NA", "PP1", "NA", "NA"},
        {"NA", "PP4,PP5", "PP3", "NA", "PP1", "NA", "NA"},
        {"PP4,PP5,PP8", "PP4,PP5,PP8", "PP3,PP8", "PP3,PP8", "PP1,PP8", "PP1,PP8", "NA"},
        {"PP4,PP5,PP8", "PP4,PP5,PP8", "PP3,PP8", "PP3,PP8", "PP1,PP8", "PP1,PP8", "NA"},
        {"PP4,PP5,PP8", "PP4,PP5,PP8", "PP3,PP8", "PP3,PP8", "PP1,PP8", "PP1,PP8", "NA"},
        {"PP4,PP5,PP8", "PP4,PP5,PP8", "PP3,PP8", "PP3,PP8", "PP1,PP8", "PP1,PP8", "NA"},
        {"PP4,PP6,PP8", "PP4,PP8", "PP2,PP8", "PP2,PP8", "NA", "NA", "NA"},
        {"PP4,PP6,PP8", "PP4,PP8", "PP2,PP8", "PP2,PP8", "NA", "NA", "NA"}}

    ''' <summary>
    ''' A value of -1 marks an FFT mode and guard interval pair with no entry, and it is returned to
    ''' callers unchanged.
    ''' </summary>
    Private Shared MaxFrameLength(,) As Integer = {
        {-1, -1, 2098, -1, 1982, -1, 1784},
        {-1, 1081, 1049, -1, 991, -1, 892},
        {-1, 540, 524, -1, 495, -1, 446},
        {276, 270, 262, 259, 247, 242, 223},
        {276, 270, 262, 259, 247, 242, 223},
        {138, 135, 131, 129, 123, 121, 111},
        {138, 135, 131, 129, 123, 121, 111},
        {68, 66, 64, 64, 60, 60, -1},
        {68, 66, 64, 64, 60, 60, -1}}

    ''' <summary>
    ''' Has the same row and column layout and -1 marker as MaxFrameLength.
    ''' </summary>
    Private Shared MaxFrameLength1p7MHz(,) As Integer = {
        {-1, -1, 422, -1, 399, -1, 359},
        {-1, 217, 211, -1, 199, -1, 179},
        {-1, 109, 106, -1, 100, -1, 90},
        {56, 54, 53, 52, 50, 49, 45},
        {56, 54, 53, 52, 50, 49, 45},
        {28, 27, 26, 26, 25, 24, 22},
        {28, 27, 26, 26, 25, 24, 22},
        {14, 14, 13, 13, 12, 12, -1},
        {14, 14, 13, 13, 12, 12, -1}}

    Private Shared Np2() As Integer = {16, 8, 4, 2, 2, 1, 1, 1, 1}

    ''' <summary>
    ''' The column is chosen directly by the caller's SystemModeIndex, so only 0 and 1 are valid.
    ''' </summary>
    Private Shared Cp2(,) As Integer = {
        {558, 546},
        {1118, 1098},
        {2236, 2198},
        {4472, 4398},
        {4472, 4398},
        {8944, 8814},
        {8944, 8814},
        {22432, 17612},
        {22432, 17612}}

    'Col = PP1-PP8
    Private Shared Cdata(,) As Integer = {
        {764, 768, 798, 804, 818, -1, -1, -1},
        {1522, 1532, 1596, 1602, 1632, -1, 1646, -1},
        {3084, 3092, 3228, 3234, 3298, -1, 3328, -1},
        {6208, 6214, 6494, 6498, 6634, -1, 6698, 6698},
        {6296, 6298, 6584, 6588, 6728, -1, 6788, 6788},
        {12418, 12436, 12988, 13022, 13272, 13288, 13416, 13406},
        {12678, 12698, 13262, 13276, 13552, 13568, 13698, 13688},
        {-1, 24886, -1, 26022, -1, 26592, 26836, 26812},
        {-1, 25412, -1, 26572, -1, 27152, 27404, 27376}}

    'Col = PP1-PP8
    Private Shared Cfc(,) As Integer = {
        {402, 654, 490, 707, 544, 0, 0, 0},
        {804, 1309, 980, 1415, 1088, 0, 1396, 0},
        {1609, 2619, 1961, 2831, 2177, 0, 2792, 0},
        {3218, 5238, 3922, 5662, 4354, 0, 5585, 0},
        {3264, 5312, 3978, 5742, 4416, 0, 5664, 0},
        {6437, 10476, 7845, 11324, 8709, 11801, 11170, 0},
        {6573, 10697, 8011, 11563, 8893, 12051, 11406, 0},
        {0, 20952, 0, 22649, 0, 23603, 0, 0},
        {0, 21395, 0, 23127, 0, 24102, 0, 0}}


    'Col = 1/2, 3/5, 2/3, 3/4, 4/5, 5/6
    Private Shared FecBits(,) As Integer = {
        {7032, 9552, 10632, 11712, 12432, 13152},
        {32208, 38688, 43040, 48408, 51648, 53840}}

    'Col = 16K, 64K
    Private Shared UsedCellsForOneFecBlock(,) As Integer = {
        {8100, 32400},
        {4050, 16200},
        {2700, 10800},
        {2025, 8100}}

    ''' <summary>
    ''' For example, "2k" maps to row 1 and returns {"1/32","1/16","1/8","1/4"}.
    ''' </summary>
    Public Shared Function GetGuardIntervals(ByVal FFTmode As String) As String()

        Dim FFTmodeIndex As Integer = FFTmodeList.IndexOf(FFTmode)

        Return GuardIntervals(FFTmodeIndex).Split(","c)

    End Function

    ''' <summary>
    ''' Looks up the cell for the mode and guard interval, then returns it as an array of pattern
    ''' names, optionally without PP8.
    ''' </summary>
    Public Shared Function GetSisoPilotPatterns(ByVal FFTmode As String, ByVal GI As String, ByVal IsLite As Boolean) As String()

        Dim FFTmodeIndex As Integer = FFTmodeList.IndexOf(FFTmode)
        Dim GiIndex As Integer = GiList.IndexOf(GI)

        ' Returns an empty array instead of the "NA" marker, so callers can simply test the
        ' length.
        If SisoPilotPatterns(FFTmodeIndex, GiIndex) = "NA" Then Return {}

        Dim Values As String = SisoPilotPatterns(FFTmodeIndex, GiIndex)

        ' A cell holding a single name is returned as-is, with no split or trimming.
        If Not Values.Contains(",") Then Return {Values}

        Dim pps As String() = Values.Split(","c)

        ' ReDim Preserve to an upper bound of Length-2 drops the last element; for example, "8k"
        ' with "1/16" gives {"PP4","PP5","PP8"}, and in Lite mode this becomes {"PP4","PP5"}.
        If IsLite Then
            If pps(pps.Length - 1) = "PP8" Then
                ReDim Preserve pps(pps.Length - 2)
            End If
        End If

        Return pps

    End Function

    ''' <summary>
    ''' Follows the same steps as GetSisoPilotPatterns on the MISO table; for example, "32k" with
    ''' "1/128" in Lite mode returns {"PP4","PP6"}.
    ''' </summary>
    Public Shared Function GetMisoPilotPatterns(ByVal FFTmode As String, ByVal GI As String, ByVal IsLite As Boolean) As String()

        Dim FFTmodeIndex As Integer = FFTmodeList.IndexOf(FFTmode)
        Dim GiIndex As Integer = GiList.IndexOf(GI)

        If MisoPilotPatterns(FFTmodeIndex, GiIndex) = "NA" Then Return {}

        Dim Values As String = MisoPilotPatterns(FFTmodeIndex, GiIndex)

        If Not Values.Contains(",") Then Return {Values}

        Dim pps As String() = Values.Split(","c)

        If IsLite Then
            If pps(pps.Length - 1) = "PP8" Then
                ReDim Preserve pps(pps.Length - 2)
            End If
        End If

        Return pps

    End Function

    ''' <summary>
    ''' For example, "8k" with "1/8" returns 247, and "1k" with "1/128" returns -1.
    ''' </summary>
    Public Shared Function GetMaxFrameLengthFor8MHzBandwidth(ByVal FFTmode As String, ByVal Gi As String) As Integer

        Dim FFTmodeIndex As Integer = FFTmodeList.IndexOf(FFTmode)
        Dim GiIndex As Integer = GiList.IndexOf(Gi)

        Return MaxFrameLength(FFTmodeIndex, GiIndex)

    End Function

    ''' <summary>
    ''' For example, "8k" with "1/8" returns 50.
    ''' </summary>
    Public Shared Function GetMaxFrameLengthFor1p7MHzBandwidth(ByVal FFTmode As String, ByVal Gi As String) As Integer

        Dim FFTmodeIndex As Integer = FFTmodeList.IndexOf(FFTmode)
        Dim GiIndex As Integer = GiList.IndexOf(Gi)

        Return MaxFrameLength1p7MHz(FFTmodeIndex, GiIndex)

    End Function

    ''' <summary>
    ''' For example, "16k" maps to row 5 and returns 1.
    ''' </summary>
    Public Shared Function GetNp2(ByVal FFTmode As String) As Integer

        Dim FFTmodeIndex As Integer = FFTmodeList.IndexOf(FFTmode)

        Return Np2(FFTmodeIndex)

    End Function

    ''' <summary>
    ''' For example, "32k" with SystemModeIndex 1 returns 17612.
    ''' </summary>
    Public Shared Function GetCp2(ByVal FFTmode As String, ByVal SystemModeIndex As Integer) As Integer

        Dim FFTmodeIndex As Integer = FFTmodeList.IndexOf(FFTmode)

        Return Cp2(FFTmodeIndex, SystemModeIndex)

    End Function

    ''' <summary>
    ''' PilotPatternNumber is 1-based and converted to a 0-based column; for example, "8k" with
    ''' pattern 7 returns 6698, and an unavailable pattern returns -1.
    ''' </summary>
    Public Shared Function GetCdata(ByVal FFTmode As String, ByVal PilotPatternNumber As Integer) As Integer

        Dim FFTmodeIndex As Integer = FFTmodeList.IndexOf(FFTmode)

        Return Cdata(FFTmodeIndex, PilotPatternNumber - 1)

    End Function

    ''' <summary>
    ''' Unlike Cdata, unavailable patterns here hold 0 instead of -1; for example, "2k" with pattern
    ''' 2 returns 1309.
    ''' </summary>
    Public Shared Function GetCfc(ByVal FFTmode As String, ByVal PilotPatternNumber As Integer) As Integer

        Dim FFTmodeIndex As Integer = FFTmodeList.IndexOf(FFTmode)

        Return Cfc(FFTmodeIndex, PilotPatternNumber - 1)

    End Function

    ''' <summary>
    ''' Any FecType other than "16k" or "64k" leaves FecTypeInt at its default of 0 and reads the
    ''' "16k" row; for example, "64k" with CodeRateIndex 2 returns 43040.
    ''' </summary>
    Public Shared Function GetFecBits(ByVal FecType As String, ByVal CodeRateIndex As Integer) As Integer

        Dim FecTypeInt As Integer

        Select Case FecType
            Case "16k"
                FecTypeInt = 0
            Case "64k"
                FecTypeInt = 1
        End Select

        Return FecBits(FecTypeInt, CodeRateIndex)

    End Function

    ''' <summary>
    ''' ConstellationIndex selects rows 0 to 3, and an unmatched FecType falls back to column 0; for
    ''' example, 2 with "64k" returns 10800.
    ''' </summary>
    Public Shared Function GetUsedCellsForOneFecBlock(ByVal ConstellationIndex As Integer, ByVal FecType As String) As Integer

        Dim Index As Integer

        Select Case FecType
            Case "16k" : Index = 0
            Case "64k" : Index = 1
        End Select

        Return UsedCellsForOneFecBlock(ConstellationIndex, Index)

    End Function

End Class
