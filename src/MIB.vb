' Writes an SNMP MIB text file through one writer that the whole module shares. A caller first
' opens the file with AddHeader or AddHeaderForUnicFile, each of which derives the module name
' from the file name. Next it calls AddSlot on tree nodes; AddSlot walks every child recursively
' and writes one OBJECT-TYPE for each node whose Tag carries a source variable and a row. Last,
' EndFile writes END and closes the writer. GetMibVarName builds the object names and
' GetDescription builds the description text. The order matters, because AddSlot and EndFile write
' to the writer that a header method created.
Imports MyClasses.Mainframe
Module MIB
    ''' <summary>
    ''' Shared writer. Only the two header methods create it, so AddSlot and EndFile fail unless one
    ''' of them has run first.
    ''' </summary>
    Dim sw As IO.StreamWriter
    Public Sub AddHeaderForUnicFile(ByVal filePath As String)
        sw = New IO.StreamWriter(filePath)
        Dim info As New IO.FileInfo(filePath)
        ' The extension is stripped, spaces become dashes and the result is upper-cased, e.g. "My
        ' Device.mib" gives "MY-DEVICE-MIB DEFINITIONS ::= BEGIN".
        sw.WriteLine(If(info.Extension.Length > 0, info.Name.Replace(info.Extension, ""), info.Name).Replace(" ", "-").ToUpper & "-MIB DEFINITIONS ::= BEGIN")
        sw.WriteLine()

        sw.WriteLine(vbTab & "IMPORTS enterprises,")
        sw.WriteLine(vbTab & vbTab & "OBJECT-IDENTITY,")
        sw.WriteLine(vbTab & vbTab & "OBJECT-TYPE FROM SNMPv2-SMI;")
        sw.WriteLine()

        ' This header declares ekRoot and ekMfr itself instead of importing parent identifiers as
        ' AddHeader does.
        sw.WriteLine(vbTab & "ekRoot OBJECT IDENTIFIER ::= { enterprises 19222 }")
        sw.WriteLine()

        sw.WriteLine(vbTab & "ekMfr OBJECT IDENTIFIER ::= { ekRoot 1 }")
        sw.WriteLine()
        sw.WriteLine()
    End Sub
    ''' <summary>
    ''' Imports mainframe and slot0 to slot5, the parent identifiers that AddSlot writes after
    ''' "::=".
    ''' </summary>
    Public Sub AddHeader(ByVal filePath As String)
        sw = New IO.StreamWriter(filePath)
        Dim info As New IO.FileInfo(filePath)
        sw.WriteLine(If(info.Extension.Length > 0, info.Name.Replace(info.Extension, ""), info.Name).Replace(" ", "-").ToUpper & "-MIB DEFINITIONS ::= BEGIN")
        sw.WriteLine()

        sw.WriteLine(vbTab & "IMPORTS enterprises,")
        sw.WriteLine(vbTab & vbTab & "OBJECT-TYPE FROM SNMPv2-SMI")
        sw.WriteLine(vbTab & vbTab & "mainframe,")
        sw.WriteLine(vbTab & vbTab & "slot0,")
        sw.WriteLine(vbTab & vbTab & "slot1,")
        sw.WriteLine(vbTab & vbTab & "slot2,")
        sw.WriteLine(vbTab & vbTab & "slot3,")
        sw.WriteLine(vbTab & vbTab & "slot4,")
        sw.WriteLine(vbTab & vbTab & "slot5")
        sw.WriteLine(vbTab & vbTab & "  FROM EK-COMMON-VIRTUAL;")
        sw.WriteLine()
        sw.WriteLine()
    End Sub

    ''' <summary>
    ''' Recursive. The node is written only when its Tag is set and is not an Integer, but its
    ''' children are visited either way. Tag is read late-bound, so it must expose SourceVar and Row
    ''' members.
    ''' </summary>
    Public Sub AddSlot(ByVal slotNode As TreeNode)
        Dim slotDescription As String = ""
        ' A FullPath that does not start with "Main" must be at least five characters long, and
        ' its fifth character is taken as the slot digit, e.g. "Slot3\Gain" gives "slot3".
        If slotNode.FullPath.StartsWith("Main") Then
            slotDescription = "mainframe"
        Else
            slotDescription = "slot" & slotNode.FullPath.Substring(4, 1)
        End If

        If slotNode.Tag IsNot Nothing Then
            If Not TypeOf slotNode.Tag Is Integer Then
                Dim sourceVar As MyClasses.Mainframe.Board.MenuVariable = slotNode.Tag.SourceVar
                Dim row As VirtualRow = slotNode.Tag.Row

                Select Case sourceVar.Path.Substring(0, 1).ToLower
                    Case "d"
                    Case "n"
                    Case "o"
                    Case "l"

                End Select

                Dim deviceName As String
                ' The device name prefixes the variable name, e.g. "slot2" and "Output Level" give
                ' GetMibVarName("slot2\Output Level"), which returns "slot2-OutputLevel".
                If slotDescription = "mainframe" Then
                    deviceName = "main"
                Else
                    deviceName = slotDescription
                End If
                sw.WriteLine(vbTab & GetMibVarName(deviceName & "\" & sourceVar.Name) & " OBJECT-TYPE")
                Dim syntaxType As String
                ' Only the exact text "OCTET STRING" is kept; any other format, including Nothing,
                ' is written as INTEGER.
                If row.Format = "OCTET STRING" Then
                    syntaxType = row.Format
                Else
                    syntaxType = "INTEGER"
                End If

                sw.WriteLine(vbTab & vbTab & "SYNTAX " & syntaxType)
                If sourceVar.Unit.Length > 0 Then
                    sw.WriteLine(vbTab & vbTab & "UNITS """ & sourceVar.Unit & """")
                End If

                Dim access As String = ""
                If sourceVar.IsReadOnly Then
                    access = "read-only"
                Else
                    access = "read-write"
                End If
                sw.WriteLine(vbTab & vbTab & "MAX-ACCESS " & access)
                sw.WriteLine(vbTab & vbTab & "STATUS current")
                sw.WriteLine(vbTab & vbTab & "DESCRIPTION")
                ' Empty for variable types other than Real and Selection, which writes an empty
                ' quoted description.
                Dim description As String = GetDescription(slotNode.Tag.SourceVar)
                sw.WriteLine(vbTab & vbTab & vbTab & """" & description & """")
                Dim index As Integer
                ' An OIDPart of -1 means none is set, so the sub-identifier falls back to Index +
                ' 3, e.g. Index 0 gives "::= { slot1 3 }".
                If sourceVar.OIDPart <> -1 Then
                    index = sourceVar.OIDPart
                Else
                    index = sourceVar.Index + 3
                End If
                sw.WriteLine(vbTab & vbTab & "::= { " & slotDescription & " " & index & " }")
                sw.WriteLine()
            End If
        End If
        For Each newSlotNode As TreeNode In slotNode.Nodes
            AddSlot(newSlotNode)
        Next

    End Sub

    ''' <summary>
    ''' Closes the shared writer, so a header method must run again before any further AddSlot call.
    ''' </summary>
    Public Sub EndFile()
        sw.WriteLine(vbTab & "END")
        sw.Flush()
        sw.Close()
    End Sub

    ''' <summary>
    ''' Turns a backslash-separated path into dash-separated segments with the words inside each
    ''' segment joined. Hyphens already in the input are removed first, so every dash in the result
    ''' marks a segment boundary.
    ''' </summary>
    Public Function GetMibVarName(ByVal fullName As String) As String
        Dim varNameParts() As String = fullName.Trim.Replace("-", "").Split("\")

        ' Only the first character of the first segment is lowered; later segments keep their
        ' first letter.
        Dim firstCharacter As Char = varNameParts(0).Substring(0, 1).ToLower
        varNameParts(0) = varNameParts(0).Remove(0, 1).Insert(0, firstCharacter)


        Dim mibVarName As String = ""
        For i As Integer = 0 To varNameParts.Length - 1
            ' Words are joined without spaces. Each following word starts upper-case if the
            ' previous word ends in a lower-case letter, otherwise lower-case, e.g. "RF Level"
            ' becomes "RFlevel". An empty word, as from two spaces in a row, makes Substring
            ' throw.
            Dim parts() As String = varNameParts(i).Split(" ")
            For j As Integer = 1 To parts.Length - 1
                Dim lastCharOfLastPart As Char = parts(j - 1).Substring(parts(j - 1).Length - 1, 1)
                Dim firstCharOfCurrentPart As Char = parts(j).Substring(0, 1)
                If Char.IsLower(lastCharOfLastPart) Then
                    firstCharOfCurrentPart = Char.ToUpper(firstCharOfCurrentPart)
                Else
                    firstCharOfCurrentPart = Char.ToLower(firstCharOfCurrentPart)
                End If
                parts(j) = parts(j).Remove(0, 1).Insert(0, firstCharOfCurrentPart)

            Next
            varNameParts(i) = ""
            For j As Integer = 0 To parts.Length - 1
                varNameParts(i) &= parts(j)
            Next
            mibVarName &= varNameParts(i) & "-"

        Next

        ' Drops the trailing dash. After that, "3.3V" becomes "3V3" and slashes become dashes,
        ' e.g. "In/Out" gives "In-Out".
        mibVarName = mibVarName.Remove(mibVarName.Length - 1, 1)
        If mibVarName.Contains("3.3V") Then mibVarName = mibVarName.Replace("3.3V", "3V3")
        mibVarName = mibVarName.Replace("/", "-")

        Return mibVarName
    End Function

    ''' <summary>
    ''' The en-US culture fixes the decimal separator to a dot on any machine, e.g. 0.5 prints as
    ''' "0.5". Read-only Real variables get a nominal range; writable ones get Min, Max and Step.
    ''' </summary>
    Public Function GetDescription(ByVal var As MyClasses.Mainframe.Board.MenuVariable) As String
        Dim desc As String = ""
        Select Case var.Type
            Case TextFile.TextFileVariable.TextFileVariableType.Real
                If var.IsReadOnly Then
                    desc = "Nominal range=" & Convert.ToString(var.ContinuousProperties.BottomValue, New Globalization.CultureInfo("En-US")) & " - " & Convert.ToString(var.ContinuousProperties.UpperValue, New Globalization.CultureInfo("En-US"))
                Else
                    desc = "Min=" & Convert.ToString(var.ContinuousProperties.BottomValue, New Globalization.CultureInfo("En-US")) & ", Max=" & Convert.ToString(var.ContinuousProperties.UpperValue, New Globalization.CultureInfo("En-US")) & ", Step=" & Convert.ToString(var.ContinuousProperties.StepValue, New Globalization.CultureInfo("En-US"))
                End If
            Case TextFile.TextFileVariable.TextFileVariableType.Selection
                desc = "Valid values: "
                For Each Value As String In var.DiscreteProperties.ValuesList
                    desc &= Value & ", "
                Next
                ' Removes the trailing ", ", so the values "Off" and "On" give "Valid values: Off,
                ' On". If any value contains "!", the description is dropped entirely.
                desc = desc.Remove(desc.Length - 2, 2)
                If desc.Contains("!") Then
                    desc = ""
                End If
        End Select
        Return desc
    End Function

End Module
