' Tests that the frame-list and capture-config pickers fill their trees with nodes whose tags are
' the types the log and logger panels read. Each test builds a site and its equipment in memory
' and shows the dialog through a DialogAnswerer that closes it with OK. It then walks the tree to
' one node and checks that node's tag.
Imports System.Windows.Forms
Imports MyClasses.CommunicationProtocols.SnmpManager

''' <summary>The pickers hand back node tags of the types that the log and logger panels read.</summary>
Public Class PickerNodeTagsTests

    ''' <summary>Shows the dialog, closed with OK once it is up.</summary>
    Private Shared Function OkWhenShown(Of T As Form)(ByVal show As Func(Of DialogResult)) As DialogResult
        Using answers As New DialogAnswerer
            ' The answer is registered before show runs, because ShowDialog blocks until the
            ' dialog closes.
            answers.WhenShown(Of T)(Sub(d) d.DialogResult = DialogResult.OK)
            Return show()
        End Using
    End Function

    <Fact>
    Public Sub FrameListOffersOnlyTheOtherOnlineFramesTaggedForTheLogPanel()
        Using main As New frmMain
            Dim s As New Site(800) With {.SiteName = "North"}
            main.Sites.Add(s)
            Dim frames As New List(Of GraphicMainframe)
            For i As Integer = 0 To 3
                Dim g As New GraphicMainframe(s, New NetAddress("127.0.0.1"), True)
                s.GraphicEquipments.Add(g)
                ' Frames 0 to 2 end up online and frame 3 offline.
                g.GraphProperties.IsOnline = i <> 3
                frames.Add(g)
            Next
            ' The panel's own frame (0) and a frame it already shows (1) are left out, and so is the offline one (3).
            Dim dlg As New dlgFrameList
            Assert.Equal(DialogResult.OK, OkWhenShown(Of dlgFrameList)(Function() dlg.ShowDialog(main, frames(0), New List(Of GraphicEquipment) From {frames(1)})))
            ' Single at both levels fails the test unless the tree holds exactly one site node
            ' with exactly one frame node under it.
            Dim node As TreeNode = dlg.TreeView1.Nodes.Cast(Of TreeNode).Single.Nodes.Cast(Of TreeNode).Single
            Assert.Same(frames(2), CType(node.Tag, LogPanel.ButtonTag).Mfr)
        End Using
    End Sub

    <Fact>
    Public Sub CaptureConfigTagsThirdPartyFieldsWithTheirUnit()
        Dim field As New ThirdPartsAlarmField("1.3.6.1.4.1.19222.100.1", ThirdPartsAlarmFieldType.Int)
        Dim s As New Site(800) With {.SiteName = "North"}
        Dim u As New GraphicThirdPartsEquipment(s, New NetAddress("127.0.0.1"), 0, Manager.SnmpVersion.SnmpV2C, New SnmpSecurityFields With {.ReadCommunity = "public"}, {field}, False, 2, True)
        s.GraphicEquipments.Add(u)
        u.GraphProperties.IsOnline = True
        Dim sites As New SiteCollection
        sites.Add(s)
        Using logger As New LoggerPanel, host As New Form
            host.Controls.Add(logger)
            logger.Sites = sites
            Dim dlg As New dlgCaptureConfig
            Assert.Equal(DialogResult.OK, OkWhenShown(Of dlgCaptureConfig)(Function() dlg.ShowDialog(logger, False)))
            ' The field node is three levels down, under the first root and its first child.
            Dim tag As LoggerPanel.TpeNodeTag = dlg.trvSource.Nodes(0).Nodes(0).Nodes(0).Tag
            Assert.Same(u, tag.mfr)
            ' Only the OID is compared, so any field with the same OID passes.
            Assert.Equal(field.OID, tag.AlarmItem.OID)
        End Using
    End Sub

End Class
