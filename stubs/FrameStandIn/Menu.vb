' Stands in for a frame's menu engine: the boards' menu text files in /tmp/user_ram/menu/Current/ and
' their SNMP OIDs (1.3.6.1.4.1.19222.1.<node>.<part>), as the shared text-file format defines them.
Imports System.Globalization
Imports System.IO

Public Class MenuVar
    Public File As String
    Public LineIndex As Integer
    Public Fields() As String
    Public Oid() As Integer
    Public Location As String

    Public ReadOnly Property Name As String
        Get
            Return Fields(2)
        End Get
    End Property

    Public ReadOnly Property Value As String
        Get
            Return Fields(8)
        End Get
    End Property

    Public ReadOnly Property IsReadOnly As Boolean
        Get
            Return Fields(4).Contains("R")
        End Get
    End Property

    Public ReadOnly Property OidText As String
        Get
            Return String.Join(".", Oid)
        End Get
    End Property
End Class

Public Module Menu

    Public ReadOnly Prefix() As Integer = {1, 3, 6, 1, 4, 1, 19222, 1}
    Public ReadOnly Lock As New Object
    Public Const LiveFolder As String = "/tmp/user_ram/menu/Current"

    ''' <summary>The OID node of a menu file: main board 1, slot N is N + 2, HP PSU 12, LP PSU 13.</summary>
    Private Function NodeOf(fileName As String, ByRef location As String) As Integer
        Dim n As String = fileName.ToLowerInvariant()
        Dim slot As Integer
        If n = "ekmfr.txt" Then location = "-1" : Return 1
        If n = "hp_psu.txt" Then location = "HP" : Return 12
        If n = "lp_psu.txt" Then location = "LP" : Return 13
        If n.StartsWith("slot") AndAlso n.EndsWith(".txt") AndAlso Integer.TryParse(n.Substring(4, n.Length - 8), slot) AndAlso slot >= 0 AndAlso slot <= 9 Then
            location = slot.ToString() : Return slot + 2
        End If
        Return -1
    End Function

    ''' <summary>Every variable of the live menu files, in OID order.</summary>
    Public Function LoadAll() As List(Of MenuVar)
        Dim result As New List(Of MenuVar)
        Dim dir As String = Frame.Local(LiveFolder)
        If Not Directory.Exists(dir) Then Return result
        SyncLock Lock
            For Each f In Directory.GetFiles(dir, "*.txt")
                Dim location As String = Nothing
                Dim node As Integer = NodeOf(Path.GetFileName(f), location)
                If node < 0 Then Continue For
                Dim lines() As String = IO.File.ReadAllLines(f)
                Dim index As Integer = 0
                For i As Integer = 0 To lines.Length - 1
                    If Not lines(i).StartsWith("VAR" & vbTab) Then Continue For
                    Dim fl() As String = lines(i).TrimEnd(vbCr).Split(vbTab)
                    If fl.Length < 9 Then Array.Resize(fl, 9)
                    For k As Integer = 0 To 8
                        If fl(k) Is Nothing Then fl(k) = ""
                    Next
                    Dim part As Integer
                    If Not Integer.TryParse(fl(5), part) OrElse part = -1 Then part = index + 3
                    result.Add(New MenuVar With {.File = f, .LineIndex = i, .Fields = fl, .Location = location,
                                                 .Oid = Prefix.Concat({node, part}).ToArray()})
                    index += 1
                Next
            Next
        End SyncLock
        result.Sort(Function(a, b) Compare(a.Oid, b.Oid))
        Return result
    End Function

    Public Function Compare(a() As Integer, b() As Integer) As Integer
        For i As Integer = 0 To Math.Min(a.Length, b.Length) - 1
            If a(i) <> b(i) Then Return a(i).CompareTo(b(i))
        Next
        Return a.Length.CompareTo(b.Length)
    End Function

    Public Function ParseOid(text As String) As Integer()
        Try
            Return text.Trim().TrimStart("."c).Split("."c).Select(Function(s) CInt(s)).ToArray()
        Catch ex As Exception
            Return New Integer() {}
        End Try
    End Function

    Public Function Find(oid() As Integer) As MenuVar
        Return LoadAll().FirstOrDefault(Function(v) Compare(v.Oid, oid) = 0)
    End Function

    ''' <summary>Writes a new value into the live file. Returns 0, or the SNMP error status:
    ''' 17 notWritable for a read-only variable, 10 wrongValue for a value outside its range or list.</summary>
    Public Function SetValue(v As MenuVar, value As String) As Integer
        If v.IsReadOnly Then Return 17
        If value.Contains(vbTab) OrElse value.Contains(vbLf) OrElse value.Contains(vbCr) Then Return 10
        Select Case v.Fields(3)
            Case "DISCRETE"
                If Not v.Fields(7).Split("|"c).Contains(value) Then Return 10
            Case "CONTINUOUS"
                Dim p() As String = v.Fields(7).Split(";"c), d, min, max As Double
                If Not Double.TryParse(value, NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Return 10
                If p.Length >= 2 AndAlso Double.TryParse(p(0), NumberStyles.Float, CultureInfo.InvariantCulture, min) AndAlso
                   Double.TryParse(p(1), NumberStyles.Float, CultureInfo.InvariantCulture, max) AndAlso (d < min OrElse d > max) Then Return 10
        End Select
        SyncLock Lock
            Dim lines() As String = IO.File.ReadAllLines(v.File)
            Dim fl() As String = lines(v.LineIndex).Split(vbTab)
            If fl.Length < 9 Then Array.Resize(fl, 9)
            fl(8) = value
            lines(v.LineIndex) = String.Join(vbTab, fl.Select(Function(s) If(s, "")))
            IO.File.WriteAllText(v.File, String.Join(vbLf, lines) & vbLf)
            ' The main board's "Save to " stores the live menu files as a configuration, "Get from " recalls one.
            If v.Location = "-1" AndAlso (v.Name = "Save to " OrElse v.Name = "Get from ") Then
                Dim live As String = Frame.Local(LiveFolder), stored As String = Frame.Local("/user_flash/menu/" & value)
                Dim src As String = If(v.Name = "Save to ", live, stored), dst As String = If(v.Name = "Save to ", stored, live)
                Directory.CreateDirectory(dst)
                If Directory.Exists(src) Then
                    For Each f In Directory.GetFiles(src, "*.txt")
                        If v.Name = "Get from " AndAlso Path.GetFileName(f) = "ekmfr.txt" Then Continue For
                        IO.File.Copy(f, Path.Combine(dst, Path.GetFileName(f)), True)
                    Next
                End If
            End If
        End SyncLock
        Return 0
    End Function

End Module
