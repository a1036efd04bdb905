' Opens each of the main window's dialogs and drives its controls from inside the dialog's own
' modal loop, through RunModal. RunModal registers the steps to run once a form is shown, calls
' the dialog's ShowDialog, and afterwards stores how many message boxes the DialogAnswerer
' counted. The tests then check the dialog result, that count, and the data the dialog hands back
' to its caller. A few tests skip RunModal: a modeless ping window, and dialogs that need no
' dialog at all.
Imports System.Windows.Forms
Imports Manager = MyClasses.CommunicationProtocols.SnmpManager.Manager

''' <summary>
''' The main window's dialogs driven as a user does: the test's steps run inside the dialog's
''' modal loop, and any message box it opens is counted and closed.
''' </summary>
Public Class MainWindowDialogsTests

    ''' <summary>
    ''' Written by RunModal after the dialog closes, and read by the test right after.
    ''' </summary>
    Private _Messages As Integer

    ''' <summary>Runs Steps once the dialog is up, then returns what ShowDialog gives; the message boxes it opens are counted and closed.</summary>
    Private Function RunModal(ByVal Show As Func(Of DialogResult), ByVal Steps As Action) As DialogResult
        Using answers As New DialogAnswerer
            ' The steps are tied to the moment any form is shown, so they run while Show is still
            ' blocked inside the modal loop.
            answers.WhenShown(Of Form)(Sub(d) Steps())
            RunModal = Show()
            ' Read before the Using disposes the answerer, so it covers every message box the
            ' dialog opened.
            _Messages = answers.Messages.Count
        End Using
    End Function

    <Fact>
    Public Sub NewThirdPartsEquipmentReturnsTheAlarmFieldsEntered()
        Using d As New dlgNewThirdPartsEquipment
            Dim r = RunModal(Function() d.ShowDialog(False),
                             Sub()
                                 d.txtIpAddress.Text = "127.0.0.1"
                                 d.cmbSnmpVersion.SelectedIndex = 1
                                 d.txtOid.Text = "1.3.6.1.4.1.8072.1.1.0"
                                 ' The enum value is used as the combo index, so the item order
                                 ' must match the enum's order.
                                 d.cmbFieldType.SelectedIndex = ThirdPartsAlarmFieldType.Int
                                 d.cmbOperator.SelectedIndex = ThirdPartsIntegerAlarmConditionOperator.GreaterThan
                                 d.txtAlarmValue.Text = "50"
                                 d.btnAddField.PerformClick()
                                 ' A second condition on the same OID joins the same field.
                                 d.cmbOperator.SelectedIndex = ThirdPartsIntegerAlarmConditionOperator.LessThen
                                 d.txtAlarmValue.Text = "-5"
                                 d.btnAddField.PerformClick()
                                 ' A new OID starts a second field.
                                 d.txtOid.Text = "1.3.6.1.2.1.1.5.0"
                                 d.cmbFieldType.SelectedIndex = ThirdPartsAlarmFieldType.OctetString
                                 d.txtAlarmValue.Text = "FAULT"
                                 d.btnAddField.PerformClick()
                                 d.OK_Button.PerformClick()
                             End Sub)
            Assert.Equal(DialogResult.OK, r)
            Assert.Equal(0, _Messages)
            Assert.Equal(2, d.AlarmFields.Count)
            Dim f1 = d.AlarmFields(0)
            Assert.Equal("1.3.6.1.4.1.8072.1.1.0", f1.OID)
            Assert.Equal(ThirdPartsAlarmFieldType.Int, f1.Type)
            Assert.Equal({"GreaterThan 50", "LessThen -5"}, f1.IntegerAlarmConditions.Select(Function(c) c.AlarmOperator.ToString & " " & c.AlarmValue).ToArray)
            Assert.Equal({"FAULT"}, d.AlarmFields(1).OctetStringAlarmConditions.ToArray)
            ' No community was entered, so the default read community is returned.
            Assert.Equal("public", d.SnmpSecFields.ReadCommunity)
        End Using
    End Sub

    <Fact>
    Public Sub NewThirdPartsEquipmentStaysOpenOnAnInvalidAddress()
        Using d As New dlgNewThirdPartsEquipment
            Dim r = RunModal(Function() d.ShowDialog(False),
                             Sub()
                                 ' 300 is over 255, so the address fails and one message box is
                                 ' shown.
                                 d.txtIpAddress.Text = "127.0.0.300"
                                 d.OK_Button.PerformClick()
                                 ' Still open: the caller would build the address from this text.
                                 Assert.True(d.Visible)
                                 d.Cancel_Button.PerformClick()
                             End Sub)
            Assert.Equal(DialogResult.Cancel, r)
            Assert.Equal(1, _Messages)
        End Using
    End Sub

    <Fact>
    Public Sub ThirdPartsEquipmentSettingsCancelledLeaveTheFieldsAsTheyWere()
        Dim Field As New ThirdPartsAlarmField("1.3.6.1.2.1.1.5.0", ThirdPartsAlarmFieldType.OctetString)
        Field.OctetStringAlarmConditions.Add("FAULT")
        Dim Fields As New List(Of ThirdPartsAlarmField) From {Field}
        Using d As New dlgNewThirdPartsEquipment
            ' Version3 is shown as combo index 2.
            Dim r = RunModal(Function() d.ShowDialog("127.0.0.1", 1161, Manager.SnmpVersion.Version3, New SnmpSecurityFields With {.User = "monitor"}, Fields, 2, True, 4, Nothing, Nothing),
                             Sub()
                                 Assert.Equal(2, d.cmbSnmpVersion.SelectedIndex)
                                 Assert.Equal("1161", d.ntbSnmpPort.Text)
                                 d.lvwAlarmFields.Items(0).Selected = True
                                 d.btnRemoveField.PerformClick()
                                 ' Removal shows in the dialog's own list at once.
                                 Assert.Equal(0, d.AlarmFields.Count)
                                 d.Cancel_Button.PerformClick()
                             End Sub)
            Assert.Equal(DialogResult.Cancel, r)
        End Using
        ' After Cancel the caller's list still has its condition, so the removal did not reach it.
        Assert.Equal({"FAULT"}, Fields.Single.OctetStringAlarmConditions.ToArray)
    End Sub

    <Fact>
    Public Sub ProjectSecurityRefusesPasswordsThatDiffer()
        Using d As New dlgProjectSecurity
            Dim r = RunModal(Function() d.ShowDialog(),
                             Sub()
                                 d.txtPassword1.Text = "secret"
                                 d.txtPassword2.Text = "secrte"
                                 ' The passwords differ, so OK shows one message box and leaves
                                 ' the dialog open.
                                 d.OK_Button.PerformClick()
                                 Assert.True(d.Visible)
                                 d.txtPassword2.Text = "secret"
                                 d.OK_Button.PerformClick()
                             End Sub)
            Assert.Equal(DialogResult.OK, r)
            Assert.Equal(1, _Messages)
        End Using
    End Sub

    <Fact>
    Public Sub SecurityManagementRefusesAUsernameTwice()
        Using d As New dlgSecurityManagement
            ' The caller fills the grid with each user's type name, in either spelling.
            d.dgvUsers.Rows.Add(New String() {"operator1", "Operator", "pw1"})
            Dim r = RunModal(Function() d.ShowDialog(),
                             Sub()
                                 d.btnAdd.PerformClick()
                                 d.dgvUsers.Rows(1).Cells("Username").Value = "operator1"
                                 d.dgvUsers.Rows(1).Cells("Password").Value = "pw2"
                                 ' The duplicate name gets one message box, and renaming the row
                                 ' lets OK close the dialog.
                                 d.OK_Button.PerformClick()
                                 Assert.True(d.Visible)
                                 d.dgvUsers.Rows(1).Cells("Username").Value = "operator2"
                                 d.OK_Button.PerformClick()
                             End Sub)
            Assert.Equal(DialogResult.OK, r)
            Assert.Equal(1, _Messages)
            ' The "Operator" type name entered before the dialog opened now reads "Read".
            Assert.Equal("Read", d.dgvUsers.Rows(0).Cells("AccessType").Value)
        End Using
    End Sub

    <Fact>
    Public Sub EmailAlertAppliesOnlyWithAValidPort()
        Using d As New dlgEmailAlert
            Dim Applied As Integer
            ' Counts how many times the dialog raises ApplyClick.
            AddHandler d.ApplyClick, Sub() Applied += 1
            RunModal(Function() d.ShowDialog(),
                     Sub()
                         ' The apply handler converts the port to a UInt16.
                         d.ntbServerPort.Text = "70000"
                         d.btnApply.PerformClick()
                         Assert.Equal(0, Applied)
                         d.ntbServerPort.Text = "587"
                         d.btnApply.PerformClick()
                         d.btnClose.PerformClick()
                     End Sub)
            Assert.Equal(1, Applied)
            Assert.Equal(1, _Messages)
        End Using
    End Sub

    <Fact>
    Public Sub GetAllConfigConfirmsOnlyAChosenConfig()
        Using d As New dlgGetAllConfig
            ' Two configs are offered and none is selected, so OK starts disabled.
            d.cmbGetFrom.Items.AddRange({"Config 0", "Config 1"})
            Dim r = RunModal(Function() d.ShowDialog(),
                             Sub()
                                 ' The caller reads SelectedIndex as the config number.
                                 Assert.False(d.OK_Button.Enabled)
                                 d.cmbGetFrom.SelectedIndex = 1
                                 d.OK_Button.PerformClick()
                             End Sub)
            Assert.Equal(DialogResult.OK, r)
            Assert.Equal(1, d.cmbGetFrom.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub PingListsTheRepliesOfTheEquipment()
        Using d As New dlgPing
            ' The ping window is modeless, so the test pumps messages for up to 5 s until two
            ' entries appear.
            d.Show(Nothing, "127.0.0.1")
            Dim Until As Date = Now.AddSeconds(5)
            While d.lstReplies.Items.Count < 2 AndAlso Now < Until
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            End While
            d.Close()
            Assert.Equal("Ping 127.0.0.1", d.Text)
            Assert.Equal(2, d.lstReplies.Items.Count)
            ' The second entry is a reply from the address that was pinged.
            Assert.StartsWith("Reply from 127.0.0.1", d.lstReplies.Items(1))
        End Using
    End Sub

    <Fact>
    Public Sub BoardManagerMakesTheFileOfAnOutputAndAnInputSharingAClockedName()
        ' A fresh temporary folder receives the made file and is deleted in Finally.
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "mivetro-" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(dir)
        Try
            Using f As New frmBoardManager
                RunModal(Function() f.ShowDialog(Nothing),
                         Sub()
                             ' Two ports share the name "TS" and have the clock on. t selects the
                             ' type, which gives an output and an input, one for each pass.
                             For t As Integer = 0 To 1
                                 f.btnAdd.PerformClick()
                                 Dim p As BMPort = f.pnlPorts.Controls(t)
                                 p.txtName.Text = "TS"
                                 p.cmbData.SelectedIndex = 0
                                 p.chkClock.Checked = True
                                 p.cmbType.SelectedIndex = t
                             Next
                             DialogDriver.Field(f, "cmbDx")(0).SelectedItem = "TS - Data (Out)"
                             f.txtName.Text = "ABC"
                             f.txtVersion.Text = "1"
                             f.txtFpgaVersion.Text = "1"
                             ' SelectedFolder is set by reflection so the file goes into the
                             ' temporary folder.
                             DialogDriver.SetField(f, "SelectedFolder", dir)
                             f.btnMakeFile.PerformClick()
                             f.btnClose.PerformClick()
                         End Sub)
            End Using
            ' The file name is built from the name "ABC" and the version fields.
            Assert.True(IO.File.Exists(IO.Path.Combine(dir, "EK-ABC1ver1.rdf")))
        Finally
            IO.Directory.Delete(dir, True)
        End Try
    End Sub

End Class
