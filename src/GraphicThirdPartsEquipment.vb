' Shows an SNMP-polled third-party device on a site as a clickable control and turns its readings
' into a status colour. The constructor and the settings dialog both build fresh copies of the
' alarm field definitions in _AlarmFields. OnRefresh polls each field's OID, checks the reply
' against that field's integer or octet-string conditions, fills the shared alarm list, and
' returns a colour string that also decides which alert mails are sent. The context-menu handlers
' open ping, alarm-list, rename and settings dialogs placed beside the control, or raise connect,
' remove, port-change and label-change notifications.
Imports MyClasses.CommunicationProtocols

Public Class GraphicThirdPartsEquipment

    ''' <summary>
    ''' Lock object used only by the CurrentAlarmList getter.
    ''' </summary>
    Private CurrentAlarmListLock As New Object

    ''' <summary>
    ''' Duplex is True when raised from the duplex menu item and False when raised from the simplex
    ''' one.
    ''' </summary>
    Public Event ConnectingTo(ByVal [sender] As IGraphicEquipment, ByVal Duplex As Boolean)
    Public Event EndingConnection(ByVal [sender] As IGraphicEquipment)

    ''' <summary>
    ''' Backing store for the alarms found in the latest refresh. Each entry is
    ''' "OID&lt;tab&gt;value", which the alarm-list dialog later splits back into two columns.
    ''' </summary>
    Private _CurrentAlarmList As New List(Of String)
    Private ReadOnly Property CurrentAlarmList As List(Of String)
        Get
            SyncLock CurrentAlarmListLock
                Return _CurrentAlarmList
            End SyncLock
        End Get
    End Property

    Public Sub New(ByVal ParentSite As Site, _
                   ByVal CurrentIP As NetAddress, _
                   ByVal ImageIndex As Integer, _
                   ByVal SnmpVersion As SnmpManager.Manager.SnmpVersion, _
                   ByVal SnmpSecFields As SnmpSecurityFields, _
                   ByVal AlarmFields As ThirdPartsAlarmField(), _
                   ByVal OfflineAsAlarm As Boolean, _
                   ByVal AllowedSnmpFault As Integer, _
                   Optional ByVal DoNotRefresh As Boolean = False)

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        DoubleBuffered = True

        ' The monitoring-fields item stays hidden here. OnEnableMenu only changes whether it is
        ' enabled, not whether it is visible.
        tsmiMonitoringFields.Visible = False

        'Init font.
        smallFont = New Font(Font.Name, Font.Size - 1)

        'Init size and location.
        Size = New Size(ParentSite.Width, GetHeigth())

        'Init background color.
        BackColor = Me.DefaultBackColor

        'Init IEquipment.
        _Equipment = New ThirdPartsEquipment(CurrentIP.ToString)
        ' The security settings are copied member by member into the equipment's own SnmpSecFields
        ' object, so the caller's object is not attached to the equipment.
        _Equipment.SnmpVersion = SnmpVersion
        With _Equipment.SnmpSecFields
            .ReadCommunity = SnmpSecFields.ReadCommunity
            .WriteCommunity = SnmpSecFields.WriteCommunity
            .Authorization = SnmpSecFields.Authorization
            .AuthPhrase = SnmpSecFields.AuthPhrase
            .Privacy = SnmpSecFields.Privacy
            .PrivPhrase = SnmpSecFields.PrivPhrase
            .User = SnmpSecFields.User
        End With

        'Init properties.
        _GraphProperties = New GraphicEquipment.GraphicProperties(Me, ParentSite)
        ' The default label numbers frames by how many the site already has. For example, with 2
        ' existing equipments it becomes "Frame 3".
        _GraphProperties.Label = "Frame " & (ParentSite.GraphicEquipments.Count + 1).ToString

        'Init ImageIndex.
        _GraphProperties.ImageIndex = ImageIndex
        'Init AlarmFields.
        If _AlarmFields Is Nothing Then _AlarmFields = New List(Of ThirdPartsAlarmField)

        ' Each field is rebuilt as a new ThirdPartsAlarmField with new condition objects. Later
        ' edits to the passed array therefore do not reach this control's _AlarmFields. Conditions
        ' are copied only for Int and OctetString fields.
        Dim i As Integer = 0
        Dim CurrentField As ThirdPartsAlarmField
        Dim NewField As ThirdPartsAlarmField
        While i < AlarmFields.Length
            CurrentField = AlarmFields(i)
            NewField = New ThirdPartsAlarmField(CurrentField.OID, CurrentField.Type)

            If CurrentField.Type = ThirdPartsAlarmFieldType.Int Then
                For Each AlmCondition As ThirdPartsIntegerAlarmCondition In CurrentField.IntegerAlarmConditions
                    Dim NewCondition As New ThirdPartsIntegerAlarmCondition()

                    NewCondition.AlarmOperator = AlmCondition.AlarmOperator
                    NewCondition.AlarmValue = AlmCondition.AlarmValue

                    NewField.IntegerAlarmConditions.Add(NewCondition)
                Next
            ElseIf CurrentField.Type = ThirdPartsAlarmFieldType.OctetString Then
                For Each OctStr As String In CurrentField.OctetStringAlarmConditions
                    NewField.OctetStringAlarmConditions.Add(OctStr)
                Next
            End If

            Me._AlarmFields.Add(NewField)

            i += 1
        End While

        'Clear the unnecessary settings.
        tsmiSettings.DropDownItems.Clear()

        'Init settings.
        _OfflineAsAlarm = OfflineAsAlarm

        ' This is how many consecutive failed SNMP requests OnRefresh tolerates before it reports
        ' the device offline.
        _AllowedSnmpFault = AllowedSnmpFault

        'Init as Offline.
        SetAsOffline()

        'Start the refresh if DoNotRefresh = False.
        Me.DoNotRefresh = DoNotRefresh
        ' When DoNotRefresh is True, the control stays in the offline state set above until
        ' something else starts refreshing.
        If DoNotRefresh = False Then StartRefresh()
    End Sub

    Protected Overrides Sub OnClick(ByVal e As System.EventArgs)
        MyBase.OnClick(e)
        ' The menu opens at the control's top-right corner while that point is inside the
        ' working-area width. Otherwise it opens to the left, shifted by the menu's width from the
        ' arrow's X.
        If MouseOverArrow Then
            'Show the context menu with custom position.
            If PointToScreen(New Point(Me.Width, 0)).X < My.Computer.Screen.WorkingArea.Width Then
                'Show the context menu on the right.
                cmsMenu.Show(PointToScreen(New Point(Me.Width, 0)))
            Else
                'Show the context menu on the left.
                cmsMenu.Show(PointToScreen(New Point(ArrowRect.X - cmsMenu.Width, 0)))
            End If
        End If
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        ' The arrow highlight is kept while the menu is open. Menu_Closed clears it once the menu
        ' closes.
        If MouseOverArrow AndAlso cmsMenu.Visible = False Then
            MouseOverArrow = False
            Invalidate(ArrowRect)
        End If
        MyBase.OnMouseLeave(e)
    End Sub

    ''' <summary>
    ''' Returns one of "Nothing", "Green", "Red", "Red Offline" or "Black". "Nothing" means this
    ''' reading is ignored, either because there are no fields or because of a tolerated SNMP
    ''' failure.
    ''' </summary>
    Friend Overrides Function OnRefresh() As String
        If _AlarmFields Is Nothing Then Return "Nothing"

        ' The list is rebuilt from scratch on every refresh, so it only ever holds alarms from the
        ' latest readings.
        CurrentAlarmList.Clear()

        Dim BackColor As String

        ' This local flag is copied into FieldTypeMismatchWarningShown only when the loop runs to
        ' completion. After that, later refreshes skip the message box.
        Dim FieldTypeMismatchWarning As Boolean = False
        Dim IpAddress As String = _Equipment.IpAddress
        Dim IsAlarmed As Boolean = False

        'Get the data from each field.
        For Each CurrentField As ThirdPartsAlarmField In _AlarmFields

            Dim SnmpValue As SnmpManager.Manager.SnmpVariable

            'Try to get the data from the equipment.
            While Me.SnmpFaultCount < _AllowedSnmpFault
                Try
                    SnmpValue = SnmpGet(CurrentField.OID)
                    ' Only consecutive failures count towards the offline indication.
                    SnmpFaultCount = 0
                    Exit While
                Catch ex As Exception
                    'There was no response -> increase the failed requests count and test the field again if the failed requests count has not reached the limit.
                    SnmpFaultCount += 1
                    If SnmpFaultCount < _AllowedSnmpFault Then
                        'Do not show the offline indication until the failed request counter is over the _AllowedSnmpFault limit.
                        'Only ignore this reading.
                        BackColor = "Nothing"
                        ' Jumping to CheckBackColor leaves the For Each loop, so the remaining
                        ' fields are not read in this pass.
                        GoTo CheckBackColor

                    Else
                        'We have too many failed requests -> show the offline indication.
                    End If
                End Try
            End While

            'Show an indication if the timeout limit was exceeded.
            If SnmpFaultCount >= _AllowedSnmpFault Then
                'The limit was exceeded -> show the offline indication.
                If _OfflineAsAlarm Then
                    ' "Red Offline" is used when offline should count as an alarm, and plain
                    ' "Black" otherwise. In the mail logic below, only "Red Offline" can send a
                    ' "went down" mail.
                    BackColor = "Red Offline"
                Else
                    BackColor = "Black"
                End If
                SnmpFaultCount = 0
                ' The count is reset here, so the next refresh starts a new run of tolerated
                ' failures.
                GoTo CheckBackColor
            End If

            'Now we have no failed requests -> test the field according to its type.
            If SnmpValue.ValueType = SnmpManager.Manager.SnmpValueType.OCTET_STRING Then
                'Alarm field type is octet string.
                If CurrentField.OctetStringAlarmConditions.Count Then
                    'There are alarm conditions -> test them.
                    For Each AlarmCondition As String In CurrentField.OctetStringAlarmConditions
                        ' A reply that equals any listed string raises the alarm. Each match adds
                        ' its own entry to the alarm list.
                        If SnmpValue.Value = AlarmCondition Then
                            IsAlarmed = True

                            CurrentAlarmList.Add(CurrentField.OID & vbTab & SnmpValue.Value)

                        End If
                    Next
                Else
                    'There aren't any octet string alarm conditions -> show a warning about the field type mismatch.
                    If FieldTypeMismatchWarningShown = False Then
                        ' The mismatch is reported when the field has no conditions of the kind
                        ' that matches the reply's type, e.g. an OCTET_STRING reply for a field
                        ' with only integer conditions.
                        MyControls.CMessageBox.Show("OID " & CurrentField.OID & " is defined as OCTET STRING but it is of " & SnmpManager.Manager.ValueTypeToString(SnmpValue.ValueType) & " type.", _GraphProperties.Label)
                        FieldTypeMismatchWarning = True
                    End If
                End If

            Else
                'Otherwise the alarm field type is integer.
                If CurrentField.IntegerAlarmConditions.Count Then
                    'There are alarm conditions -> test them.
                    For Each IntAlarmCondition As ThirdPartsIntegerAlarmCondition In CurrentField.IntegerAlarmConditions
                        ' Each condition compares the reply on the left against AlarmValue on the
                        ' right. For example, LessThen with AlarmValue 10 raises an alarm for a
                        ' reading of 7. Every condition that matches adds an entry, so one field
                        ' can add several entries to the alarm list.
                        Select Case IntAlarmCondition.AlarmOperator
                            Case ThirdPartsIntegerAlarmConditionOperator.LessThen
                                'AlarmValue ..<.. SnmpValue
                                If SnmpValue.Value < IntAlarmCondition.AlarmValue Then
                                    IsAlarmed = True

                                    CurrentAlarmList.Add(CurrentField.OID & vbTab & SnmpValue.Value)

                                End If
                            Case ThirdPartsIntegerAlarmConditionOperator.LessOrEqualTo
                                'AlarmValue ..<=.. SnmpValue
                                If SnmpValue.Value <= IntAlarmCondition.AlarmValue Then
                                    IsAlarmed = True

                                    CurrentAlarmList.Add(CurrentField.OID & vbTab & SnmpValue.Value)

                                End If
                            Case ThirdPartsIntegerAlarmConditionOperator.EqualTo
                                'AlarmValue ..=.. SnmpValue
                                If SnmpValue.Value = IntAlarmCondition.AlarmValue Then
                                    IsAlarmed = True

                                    CurrentAlarmList.Add(CurrentField.OID & vbTab & SnmpValue.Value)

                                End If
                            Case ThirdPartsIntegerAlarmConditionOperator.GraterOrEqualTo
                                'AlarmValue ..>=.. SnmpValue
                                If SnmpValue.Value >= IntAlarmCondition.AlarmValue Then
                                    IsAlarmed = True

                                    CurrentAlarmList.Add(CurrentField.OID & vbTab & SnmpValue.Value)

                                End If
                            Case ThirdPartsIntegerAlarmConditionOperator.GreaterThan
                                'AlarmValue ..>.. SnmpValue
                                If SnmpValue.Value > IntAlarmCondition.AlarmValue Then
                                    IsAlarmed = True

                                    CurrentAlarmList.Add(CurrentField.OID & vbTab & SnmpValue.Value)

                                End If
                        End Select
                    Next
                Else
                    'There aren't any integer alarm conditions -> show a warning about the field type mismatch.
                    If FieldTypeMismatchWarningShown = False Then
                        MyControls.CMessageBox.Show("OID " & CurrentField.OID & " is defined as INTEGER but it is of " & SnmpManager.Manager.ValueTypeToString(SnmpValue.ValueType) & " type.", _GraphProperties.Label)
                        FieldTypeMismatchWarning = True
                    End If
                End If
            End If
        Next

        'If IsAlarmed = true then the correspondent device in the map must flash red.
        If FieldTypeMismatchWarning Then
            ' Set only after all fields have been processed, so one refresh can show a message box
            ' for several fields.
            FieldTypeMismatchWarningShown = True
        End If

        ' Any single matching condition on any field turns the whole device red.
        If IsAlarmed Then
            BackColor = "Red"
        Else
            BackColor = "Green"
        End If

' This point is reached either after all fields are processed or directly from a GoTo with
' "Nothing", "Black" or "Red Offline".
CheckBackColor:
        Select Case BackColor
            Case "Green"
                ' Green after an alarm or an outage sends a recovery mail. "is up again" takes
                ' priority when both IsWentDown and _IsAlarmed are set.
                If _IsAlarmed OrElse IsWentDown Then
                    If _EmailAlertEnable Then
                        If IsWentDown Then
                            OnSendMail("is up again.")
                        Else
                            OnSendMail("is returned from alarms.")
                        End If
                    End If
                End If
            Case "Red", "Red Offline"
                If _EmailAlertEnable Then
                    ' "Red" while IsWentDown is set means the device answered again but is still
                    ' in alarm. "Red Offline" sends "went down" only if the device was not already
                    ' marked down, which avoids repeated mails. "Nothing" and "Black" send no mail
                    ' here.
                    If IsWentDown AndAlso BackColor = "Red" Then
                        'The site is went up and is still in alarm.
                        OnSendMail("is up again.")
                    End If

                    If Not IsWentDown AndAlso BackColor = "Red Offline" Then
                        'The site is went down.
                        OnSendMail("went down.")
                    End If
                End If
        End Select

        ' The list of alarms is mailed only on the change into "Red" (not already _IsAlarmed),
        ' while the equipment is online and mail alerts are enabled.
        If Not _IsAlarmed AndAlso BackColor = "Red" AndAlso GraphProperties.IsOnline AndAlso _EmailAlertEnable Then
            Dim message As String = ""
            For Each al As String In _CurrentAlarmList
                message &= al & vbLf
            Next
            ' Removes the trailing line feed added after the last entry. An empty list leaves the
            ' message empty.
            If message.Length Then message = message.Substring(0, message.Length - 1)
            OnSendEmail(Me, message)
        End If

        ' The alarm-list item is usable only when the latest result is "Red" and the device is not
        ' marked down.
        SetToolStripMenuItemEnable(tsmiCurrentAlarmList, Not IsWentDown AndAlso BackColor = "Red")

        Return BackColor
    End Function

    Friend Overrides Sub OnManage()
        OnManageClick(Me)
    End Sub

    Friend Overrides Sub OnDisableMenu()
        MyBase.OnDisableMenu()
    End Sub

    Friend Overrides Sub OnEnableMenu()
        MyBase.OnEnableMenu()
        ' The base implementation runs first, then the hidden monitoring-fields item is enabled as
        ' well.
        SetToolStripMenuItemEnable(tsmiMonitoringFields, True)
    End Sub

    Private Sub _GraphProperties_RemoveEnableChanged() Handles _GraphProperties.RemoveEnableChanged
        tsmiRemove.Enabled = _GraphProperties.RemoveEnabled
    End Sub

    Private Sub Menu_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosedEventArgs) Handles cmsMenu.Closed
        If MouseOverArrow Then
            MouseOverArrow = False
            Invalidate(ArrowRect)
        End If
        OnMenuClosed(Me)
    End Sub

    Private Sub tsmiManage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiManage.Click
        OnManage()
    End Sub

    Private Sub tsmiPing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiPing.Click

        If dlgPing.Visible Then dlgPing.Close()

        Dim pingX As Integer
        Dim pingY As Integer

        ' RightSpace is the screen X where the dialog's right edge would be if the dialog sat just
        ' right of the control. For example, control right edge 1800, control width 200, dialog
        ' width 300, screen right 1920: 2100 does not fit, so pingX = 2100-300-200-300 = 1300, and
        ' the dialog ends at the control's left edge (1600).
        Dim RightSpace As Integer = PointToScreen(New Point(Me.Width, 0)).X + dlgPing.Width
        If RightSpace <= My.Computer.Screen.WorkingArea.Right Then
            pingX = RightSpace - dlgPing.Width
        Else
            pingX = RightSpace - dlgPing.Width - Me.Width - dlgPing.Width
        End If

        ' When the dialog does not fit below the control's top, its bottom is aligned with the
        ' control's top plus the parent site's height.
        Dim BottomSpace As Integer = PointToScreen(New Point(0, 0)).Y + dlgPing.Height
        If BottomSpace <= My.Computer.Screen.WorkingArea.Bottom Then
            pingY = BottomSpace - dlgPing.Height
        Else
            pingY = BottomSpace - dlgPing.Height + _GraphProperties.ParentSite.Height - dlgPing.Height
        End If

        dlgPing.Location = New Point(pingX, pingY)

        ' The dialog is opened for the equipment's current IP address, which the settings dialog
        ' may have changed.
        dlgPing.Show(Me, _Equipment.IpAddress)
    End Sub

    Private Sub tsmiCurrentAlarmList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiCurrentAlarmList.Click
        If dlgCurrentAlarmList.Visible Then dlgCurrentAlarmList.Close()

        Dim curX As Integer
        Dim curY As Integer

        ' Uses the same placement rule as the ping dialog: to the right of the control if it fits,
        ' otherwise to its left, and moved up by the parent site's height if needed.
        Dim RightSpace As Integer = PointToScreen(New Point(Me.Width, 0)).X + dlgCurrentAlarmList.Width
        If RightSpace <= My.Computer.Screen.WorkingArea.Right Then
            curX = RightSpace - dlgCurrentAlarmList.Width
        Else
            curX = RightSpace - dlgCurrentAlarmList.Width - Me.Width - dlgCurrentAlarmList.Width
        End If

        Dim BottomSpace As Integer = PointToScreen(New Point(0, 0)).Y + dlgCurrentAlarmList.Height
        If BottomSpace <= My.Computer.Screen.WorkingArea.Bottom Then
            curY = BottomSpace - dlgCurrentAlarmList.Height
        Else
            curY = BottomSpace - dlgCurrentAlarmList.Height + _GraphProperties.ParentSite.Height - dlgCurrentAlarmList.Height
        End If

        Dim dt As New DataTable

        dt.Columns.Add("OID")
        dt.Columns.Add("Value")

        ' Each stored "OID<tab>value" entry becomes one row. Split pieces fill columns in order,
        ' so the first two pieces go into OID and Value.
        For i As Integer = 0 To CurrentAlarmList.Count - 1
            Dim vals As String() = CurrentAlarmList(i).Split(vbTab)

            Dim row As DataRow = dt.NewRow

            For j As Integer = 0 To vals.Length - 1
                row(j) = vals(j)
            Next

            dt.Rows.Add(row)
        Next

        dlgCurrentAlarmList.DataGridView1.DataSource = dt

        dlgCurrentAlarmList.Location = New Point(curX, curY)

        dlgCurrentAlarmList.Show(Me)
    End Sub

    Private Sub tsmiConnectToDuplex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiConnectToDuplex.Click
        RaiseEvent ConnectingTo(Me, True)
    End Sub

    Private Sub tsmitemConnectToSimplex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiConnectToSimplex.Click
        RaiseEvent ConnectingTo(Me, False)
    End Sub

    Private Sub tsmiSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSettings.Click
        ' These two controls are set before ShowDialog, which also receives the current values of
        ' every setting.
        dlgNewThirdPartsEquipment.chkOfflineAsAlarm.Checked = _OfflineAsAlarm
        dlgNewThirdPartsEquipment.nudAllowedFailedRequestes.Value = _AllowedSnmpFault

        If dlgNewThirdPartsEquipment.ShowDialog(_Equipment.IpAddress, _
                                                _Equipment.SnmpPort, _
                                                _Equipment.SnmpVersion, _
                                                _Equipment.SnmpSecFields, _
                                                _AlarmFields, _
                                                _GraphProperties.ImageIndex, _
                                                _OfflineAsAlarm, _
                                                _AllowedSnmpFault, _
                                                _ManagingApplicationPath, _
                                                _ManagingApplicationArguments) = Windows.Forms.DialogResult.OK Then
            ' The alarm fields are replaced by fresh copies of the dialog's fields, using the same
            ' deep copy as the constructor.
            _AlarmFields.Clear()
            For Each AlField As ThirdPartsAlarmField In dlgNewThirdPartsEquipment.AlarmFields
                Dim NewField As New ThirdPartsAlarmField(AlField.OID, AlField.Type)
                If AlField.Type = ThirdPartsAlarmFieldType.Int Then
                    For Each AlmCondition As ThirdPartsIntegerAlarmCondition In AlField.IntegerAlarmConditions
                        Dim NewCondition As New ThirdPartsIntegerAlarmCondition()

                        NewCondition.AlarmOperator = AlmCondition.AlarmOperator
                        NewCondition.AlarmValue = AlmCondition.AlarmValue

                        NewField.IntegerAlarmConditions.Add(NewCondition)
                    Next
                ElseIf AlField.Type = ThirdPartsAlarmFieldType.OctetString Then
                    For Each OctStr As String In AlField.OctetStringAlarmConditions
                        NewField.OctetStringAlarmConditions.Add(OctStr)
                    Next
                End If

                Me._AlarmFields.Add(NewField)
            Next

            'Redraw form.
            _GraphProperties.ImageIndex = dlgNewThirdPartsEquipment.dudImageIndex.SelectedIndex
            _Equipment.IpAddress = dlgNewThirdPartsEquipment.txtIpAddress.Text
            _Equipment.SnmpPort = CInt(dlgNewThirdPartsEquipment.ntbSnmpPort.Text)
            Dim NewSnmpVersion As SnmpManager.Manager.SnmpVersion
            ' The combo box index maps 0, 1 and 2 to SNMP v1, v2c and v3.
            Select Case dlgNewThirdPartsEquipment.cmbSnmpVersion.SelectedIndex
                Case 0
                    NewSnmpVersion = SnmpManager.Manager.SnmpVersion.SnmpV1
                Case 1
                    NewSnmpVersion = SnmpManager.Manager.SnmpVersion.SnmpV2C
                Case 2
                    NewSnmpVersion = SnmpManager.Manager.SnmpVersion.SnmpV3
            End Select
            _Equipment.SnmpVersion = NewSnmpVersion
            ' Here the dialog's security object is assigned directly, whereas the constructor
            ' copied the fields one by one.
            _Equipment.SnmpSecFields = dlgNewThirdPartsEquipment.SnmpSecFields
            _OfflineAsAlarm = dlgNewThirdPartsEquipment.chkOfflineAsAlarm.Checked
            _AllowedSnmpFault = dlgNewThirdPartsEquipment.nudAllowedFailedRequestes.Value

            ' Checking "use default web browser" stores Nothing as the application path. An empty
            ' parameters box stores Nothing as the arguments. IIf evaluates both branches before
            ' choosing.
            _ManagingApplicationPath = IIf(dlgNewThirdPartsEquipment.chkUseDefaultWebBrowser.Checked, Nothing, dlgNewThirdPartsEquipment.txtApplicationPath.Text)
            _ManagingApplicationArguments = IIf(dlgNewThirdPartsEquipment.txtParameters.TextLength, dlgNewThirdPartsEquipment.txtParameters.Text, Nothing)

            Invalidate()

            ' Raised on every OK, whether or not the port actually changed.
            OnPortChanged(Me)
        End If
    End Sub

    Private Sub tsmiRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiRename.Click
        dlgEditMfrLabel.Text = "Edit " & _GraphProperties.Label & " label"
        dlgEditMfrLabel.TextBox1.Text = _GraphProperties.Label

        If dlgEditMfrLabel.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim OldLabel As String = _GraphProperties.Label
            _GraphProperties.Label = dlgEditMfrLabel.TextBox1.Text
            Invalidate()
            ' The previous label is passed along so listeners can match the old name to the new
            ' one.
            OnLabelChanged(Me, OldLabel)
        End If
    End Sub

    Private Sub tsmitemRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiRemove.Click
        ' Removal is passed on through OnRemoving; this handler removes nothing itself.
        OnRemoving(Me)
    End Sub
End Class
