Imports System.IO
Imports System.Windows.Forms
Imports MyClasses

''' <summary>
''' The tools: condition builder rows as the panel builds them and the new MIB compiler's .mib writer, on the
''' frame stand-in (StandInFrameFixture), and the alarm log viewer's grouping of read_log lines.
''' </summary>
Public Class ToolsTests
    Implements IClassFixture(Of StandInFrameFixture)

    Private Shared Function Frame() As Mainframe
        Dim f As Mainframe = StandInFrameFixture.NewFrame()
        f.MainBoard.DownloadTextFile()
        f.Slots.Board(1).DownloadTextFile()
        Return f
    End Function

    Public Sub New(fixture As StandInFrameFixture)
    End Sub

    <Fact>
    Public Sub ConditionOnATextParameterComparesText()
        ' An item as ConditionBuilderPanel.tsbNewItem builds it: the forced row, then a condition row.
        Dim f As Mainframe = Frame()
        Dim item As New ConfigurationItem(f)
        Dim forced As New ConditionItem With {.Index = 0, .IsForceItem = True}
        For Each slot As String In item.cmbSlot.Items
            forced.cmbSrcSlot.Items.Add(slot)
        Next
        item.AddCondition(forced)
        item.AddCondition()
        Dim row As ConditionItem = item._ConditionItems(1)
        Dim slot1 As Integer = item.cmbSlot.Items.Cast(Of String).ToList.FindIndex(Function(s) s.StartsWith("Slot 1"))
        ' Target: the TEXT parameter "Rot" of slot 1 takes a free text value.
        item.cmbSlot.SelectedIndex = slot1
        item.cmbVariable.SelectedItem = "Rot"
        Assert.Equal(Mainframe.Board.VariableType.Text, row.TargetType)
        ' Source: the same TEXT parameter is compared as text, not as a numeric range.
        row.cmbSrcSlot.SelectedIndex = slot1
        row.cmbSrcVariable.SelectedItem = "Rot"
        Assert.Equal(Mainframe.Board.VariableType.Text, row.SourceType)
        ' A CONTINUOUS source stays a range.
        row.cmbSrcVariable.SelectedItem = "Bw"
        Assert.Equal(Mainframe.Board.VariableType.Continuous, row.SourceType)
    End Sub

    <Fact>
    Public Sub CbInfoTargetOnAMainBoardWithoutThatVariableTakesText()
        ' ConditionBuilderPanel offers "CB Info" on every EMP frame; this main board has no such variable.
        Dim f As Mainframe = Frame()
        f.MainBoard.Variables.RemoveAll(Function(v) v.Name = "CB Info")
        Dim was As Boolean = CbModule.Enable_Delay_CbAlarm_Visible
        CbModule.Enable_Delay_CbAlarm_Visible = True
        Try
            Dim item As New ConfigurationItem(f)
            Dim forced As New ConditionItem With {.Index = 0, .IsForceItem = True}
            item.AddCondition(forced)
            item.AddCondition()
            item.cmbSlot.SelectedIndex = 0
            Assert.Contains("CB Info", item.cmbVariable.Items.Cast(Of String))
            item.cmbVariable.SelectedItem = "CB Info"
            Assert.Equal(Mainframe.Board.VariableType.Text, item._ConditionItems(1).TargetType)
            Assert.Equal("", item._ConditionItems(1).txtValue.Text)
        Finally
            CbModule.Enable_Delay_CbAlarm_Visible = was
        End Try
    End Sub

    <Fact>
    Public Sub GeneratedMibNamesTheOidTheFrameAnswers()
        ' A MIB tree node as NewMibCompilerPanel builds it: "slotN" holding variable nodes tagged with MibNodeInfo.
        Dim f As Mainframe = Frame()
        Dim v As Mainframe.Board.MenuVariable = f.Slots.Board(1).Variables("DSP")
        Dim slotNode As New TreeNode("slot1")
        Dim varNode As New TreeNode(NewMIB.GetMibVarName("slot1\" & v.Name)) With {.Tag = New MibNodeInfo With {.SlotOidNode = 3, .SourceVar = v}}
        slotNode.Nodes.Add(varNode)
        Dim tv As New TreeView
        tv.Nodes.Add(slotNode)
        Dim file As String = Path.Combine(Path.GetTempPath(), "mivetro-tools-" & Guid.NewGuid.ToString("N") & ".mib")
        Try
            MiveTro.NewMIB.Create(file, tv.Nodes)
            Dim text As String = IO.File.ReadAllText(file)
            ' 1.3.6.1.4.1.19222.1.<slot + 2>.<index + 3>, the OID the frame stand-in serves.
            Dim parts As String() = v.OID.Split("."c)
            Assert.Contains("slot1 OBJECT IDENTIFIER ::= { ekMfr " & parts(8) & " }", text)
            Assert.Contains(varNode.Text & " OBJECT-TYPE", text)
            Assert.Contains("::= { slot1 " & parts(9) & " }", text)
            Assert.Contains("MAX-ACCESS read-only", text)
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub AlarmLogGroupsEventsByLocationAndVariableAndSurvivesSaving()
        ' read_log lines; the frame's controller logs under "Slot 6" here, and dates may lack the year
        Dim lines() As String = {"[3]" & vbTab & "2026/12/01 08:00:00" & vbTab & "Slot 6" & vbTab & "System boot",
                                 "[2]" & vbTab & "12/31 23:50:00" & vbTab & "Slot 4" & vbTab & "Alarm Status" & vbTab & "Actual",
                                 "[1]" & vbTab & "2026/12/02 09:00:00" & vbTab & "Slot 4" & vbTab & "Alarm Status" & vbTab & "None"}
        Using viewer As New LogViewer.LogViewer
            Dim done As Boolean
            AddHandler viewer.AddComplete, Sub() done = True
            viewer.AddLogAsync(lines, New Date(2026, 12, 14), "Site - Frame (127.0.0.1)", False, "Slot 6")
            Dim until As Date = Date.Now.AddSeconds(10)
            Do While Not done AndAlso Date.Now < until
                Application.DoEvents()
            Loop
            Dim log As LogViewer.StructuredLog = viewer.Logs.Single()
            Assert.Equal(3, log.TotalEvents)
            Dim alarm = log.Items.Single(Function(i) i.Slot = "Slot 4")
            ' a date without a year that would lie after today belongs to the year before
            Assert.Equal(New Date(2025, 12, 31, 23, 50, 0), alarm.Events(0).Date)
            Assert.Equal({"Actual", "None"}, alarm.Events.Select(Function(ev) ev.Value).ToArray())
            Assert.Equal("Main", log.Items.Single(Function(i) i.Variable = "System boot").Slot)

            Dim file As String = Path.GetTempFileName()
            log.Save(file)
            Using fs As FileStream = IO.File.OpenRead(file)
                Dim loaded As LogViewer.StructuredLog = New Runtime.Serialization.Formatters.Binary.BinaryFormatter().Deserialize(fs)
                Assert.Equal(log.Name, loaded.Name)
                Assert.Equal(2, loaded.Items.Single(Function(i) i.Slot = "Slot 4").Events.Count)
            End Using
        End Using
    End Sub
End Class
