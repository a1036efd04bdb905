' Collects the settings of one SNMP equipment and checks them before the caller reads them back.
' Both ShowDialog overloads pass through SetFields, which fills the controls and puts copies of
' the given alarm fields into _AlarmFields. The add and remove buttons then change that list, and
' ShowAlarmFields redraws the list view after each change, so row i always shows list item i.
' OK_Button_Click runs the checks and sets DialogResult only when they all pass. After that the
' caller reads AlarmFields and SnmpSecFields, which builds a new object from the controls on every
' read.
Imports Manager = MyClasses.CommunicationProtocols.SnmpManager.Manager

''' <summary>
''' Settings of a third-party SNMP equipment: address, SNMP version and security, the alarm fields
''' polled, the map image and the managing application. ShowDialog(Boolean) starts a new
''' equipment (with the site choice when sites exist); the long ShowDialog edits an existing one.
''' </summary>
Public Class dlgNewThirdPartsEquipment

    ''' <summary>
    ''' SetFields replaces this list with a new one, so a reference taken before the next ShowDialog
    ''' is not touched by later edits.
    ''' </summary>
    Private _AlarmFields As New List(Of ThirdPartsAlarmField)
    ''' <summary>
    ''' ShowAlarmFields indexes this array by a condition's operator value, so its order has to
    ''' follow the operator enumeration's values.
    ''' </summary>
    Private Shared ReadOnly OperatorTexts As String() = {"<", "<=", "=", ">", ">="}

    ''' <summary>
    ''' The alarm fields as entered; the callers copy them after OK.
    ''' </summary>
    Public ReadOnly Property AlarmFields As List(Of ThirdPartsAlarmField)
        Get
            ' Returns the list the dialog edits, not a copy.
            Return _AlarmFields
        End Get
    End Property

    Public ReadOnly Property SnmpSecFields As SnmpSecurityFields
        Get
            Dim f As New SnmpSecurityFields
            f.ReadCommunity = txtReadCommunity.Text
            f.WriteCommunity = txtWriteCommunity.Text
            f.User = txtUser.Text
            ' The combo indices are cast straight to the protocol enums, and SetFields does the
            ' reverse, so the item order of cmbAuthorization and cmbPrivacy must match those
            ' enums' values.
            f.Authorization = CType(cmbAuthorization.SelectedIndex, Manager.AuthorizationProtocol)
            f.AuthPhrase = txtAuthPhrase.Text
            f.Privacy = CType(cmbPrivacy.SelectedIndex, Manager.PrivacyProtocol)
            f.PrivPhrase = txtPrivPhrase.Text
            Return f
        End Get
    End Property

#Region "Show"
    ''' <summary>
    ''' A new equipment: the fields start empty; the caller has set the image, the offline options
    ''' and the title. ShowSiteChoice shows the site list (filled by the caller) and "new site".
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal ShowSiteChoice As Boolean) As DialogResult
        ' A new equipment starts on port 161, version 1, communities public/private, no alarm
        ' fields and no application path, so the default web browser box ends up checked.
        SetFields("", 161, Manager.SnmpVersion.Version1, New SnmpSecurityFields With {.ReadCommunity = "public", .WriteCommunity = "private"}, New List(Of ThirdPartsAlarmField), Nothing, Nothing)
        grpLocation.Visible = ShowSiteChoice
        chkNewSite.Checked = False
        ' The first site is preselected, so OK passes the site check unless the list is empty.
        If cmbLocSite.Items.Count <> 0 Then cmbLocSite.SelectedIndex = 0
        Return MyBase.ShowDialog()
    End Function

    ''' <summary>
    ''' Edits an existing equipment's settings; the equipment keeps its site.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal IpAddress As String, ByVal SnmpPort As Integer, ByVal SnmpVersion As Manager.SnmpVersion, ByVal SnmpSecFields As SnmpSecurityFields,
                                         ByVal AlarmFields As List(Of ThirdPartsAlarmField), ByVal ImageIndex As Integer, ByVal OfflineAsAlarm As Boolean, ByVal AllowedSnmpFault As Integer,
                                         ByVal ManagingApplicationPath As String, ByVal ManagingApplicationArguments As String) As DialogResult
        SetFields(IpAddress, SnmpPort, SnmpVersion, SnmpSecFields, AlarmFields, ManagingApplicationPath, ManagingApplicationArguments)
        ' An index outside the image list leaves the current image selected.
        If ImageIndex >= 0 AndAlso ImageIndex < dudImageIndex.Items.Count Then dudImageIndex.SelectedIndex = ImageIndex
        chkOfflineAsAlarm.Checked = OfflineAsAlarm
        ' The value is clamped into the box's range. With a range of 0 to 10, for example, 25
        ' shows as 10 and -3 as 0.
        nudAllowedFailedRequestes.Value = Math.Max(nudAllowedFailedRequestes.Minimum, Math.Min(nudAllowedFailedRequestes.Maximum, AllowedSnmpFault))
        Text = "Third Parts Equipment Settings"
        grpLocation.Visible = False
        Return MyBase.ShowDialog()
    End Function

    Private Sub SetFields(ByVal IpAddress As String, ByVal SnmpPort As Integer, ByVal SnmpVersion As Manager.SnmpVersion, ByVal SecFields As SnmpSecurityFields,
                          ByVal Fields As List(Of ThirdPartsAlarmField), ByVal AppPath As String, ByVal AppArguments As String)
        txtIpAddress.Text = IpAddress
        ntbSnmpPort.Text = SnmpPort
        ' Combo items run v1, v2c, v3, and the v3 checks elsewhere test for index 2. Any other
        ' version shows as v1.
        Select Case SnmpVersion
            Case Manager.SnmpVersion.Version2c
                cmbSnmpVersion.SelectedIndex = 1
            Case Manager.SnmpVersion.Version3
                cmbSnmpVersion.SelectedIndex = 2
            Case Else
                cmbSnmpVersion.SelectedIndex = 0
        End Select
        ' A missing set of security fields shows the defaults of a new SnmpSecurityFields.
        If SecFields Is Nothing Then SecFields = New SnmpSecurityFields
        txtReadCommunity.Text = SecFields.ReadCommunity
        txtWriteCommunity.Text = SecFields.WriteCommunity
        txtUser.Text = SecFields.User
        cmbAuthorization.SelectedIndex = SecFields.Authorization
        txtAuthPhrase.Text = SecFields.AuthPhrase
        cmbPrivacy.SelectedIndex = SecFields.Privacy
        txtPrivPhrase.Text = SecFields.PrivPhrase

        ' The dialog edits copies, so Cancel leaves the equipment's own fields as they were.
        _AlarmFields = New List(Of ThirdPartsAlarmField)
        If Fields IsNot Nothing Then
            For Each f As ThirdPartsAlarmField In Fields
                Dim c As New ThirdPartsAlarmField(f.OID, f.Type)
                ' Octet string conditions are plain strings, so copying the references is enough.
                ' Integer conditions are objects, so new ones are made and edits cannot reach the
                ' originals.
                If f.Type = ThirdPartsAlarmFieldType.OctetString Then
                    c.OctetStringAlarmConditions.AddRange(f.OctetStringAlarmConditions)
                Else
                    For Each cond As ThirdPartsIntegerAlarmCondition In f.IntegerAlarmConditions
                        c.IntegerAlarmConditions.Add(New ThirdPartsIntegerAlarmCondition With {.AlarmOperator = cond.AlarmOperator, .AlarmValue = cond.AlarmValue})
                    Next
                End If
                _AlarmFields.Add(c)
            Next
        End If
        ShowAlarmFields()
        txtOid.Clear()
        txtAlarmValue.Clear()
        ' If this changes the index, the type handler runs and resets the operator box.
        cmbFieldType.SelectedIndex = 0

        chkUseDefaultWebBrowser.Checked = String.IsNullOrEmpty(AppPath)
        txtApplicationPath.Text = AppPath
        txtParameters.Text = AppArguments
    End Sub
#End Region

#Region "Alarm fields"
    ''' <summary>
    ''' Rebuilds every row, joining a field's conditions with "or". For example, an integer field
    ''' with operators 0 and 4 and values 5 and 10 shows "&lt; 5 or &gt;= 10", and an octet string
    ''' field with "down" shows = "down".
    ''' </summary>
    Private Sub ShowAlarmFields()
        lvwAlarmFields.Items.Clear()
        For Each f As ThirdPartsAlarmField In _AlarmFields
            Dim Conditions As New List(Of String)
            If f.Type = ThirdPartsAlarmFieldType.OctetString Then
                For Each s As String In f.OctetStringAlarmConditions
                    Conditions.Add("= """ & s & """")
                Next
            Else
                For Each c As ThirdPartsIntegerAlarmCondition In f.IntegerAlarmConditions
                    Conditions.Add(OperatorTexts(c.AlarmOperator) & " " & c.AlarmValue)
                Next
            End If
            ' The type column takes the text of cmbFieldType's item at the field's type value, so
            ' that item order must follow the field type enumeration.
            lvwAlarmFields.Items.Add(New ListViewItem(New String() {f.OID, cmbFieldType.Items(f.Type), String.Join(" or ", Conditions)}))
        Next
    End Sub

    Private Sub cmbFieldType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFieldType.SelectedIndexChanged
        ' An octet string is in alarm when it equals one of its values; an integer compares.
        cmbOperator.Enabled = cmbFieldType.SelectedIndex = ThirdPartsAlarmFieldType.Int
        ' Switching type always resets the operator to "equal to". For octet strings the operator
        ' is not stored.
        cmbOperator.SelectedIndex = ThirdPartsIntegerAlarmConditionOperator.EqualTo
    End Sub

    ''' <summary>
    ''' Adds the condition to the field with the same OID and type, or adds a new field.
    ''' </summary>
    Private Sub btnAddField_Click(sender As Object, e As EventArgs) Handles btnAddField.Click
        Dim Oid As String = txtOid.Text.Trim.TrimStart("."c)
        Dim Type As ThirdPartsAlarmFieldType = cmbFieldType.SelectedIndex
        Dim IntValue As Integer
        If Oid.Length = 0 OrElse Not Oid.Split("."c).All(Function(p) p.Length <> 0 AndAlso p.All(AddressOf Char.IsDigit)) Then
            MsgBox("Enter the OID in dotted numbers, e.g. 1.3.6.1.2.1.1.3.0.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Only integer fields are parsed. An octet string value is stored as typed, untrimmed, and
        ' may be empty.
        If Type = ThirdPartsAlarmFieldType.Int AndAlso Not Integer.TryParse(txtAlarmValue.Text.Trim, IntValue) Then
            MsgBox("An integer field needs a whole number as alarm value.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' A field matches only on both OID and type. The same OID with the other type becomes a
        ' separate field. Duplicate conditions are not checked.
        Dim Field As ThirdPartsAlarmField = _AlarmFields.Find(Function(f) f.OID = Oid AndAlso f.Type = Type)
        If Field Is Nothing Then
            Field = New ThirdPartsAlarmField(Oid, Type)
            _AlarmFields.Add(Field)
        End If
        If Type = ThirdPartsAlarmFieldType.OctetString Then
            Field.OctetStringAlarmConditions.Add(txtAlarmValue.Text)
        Else
            ' The operator is the combo index taken as the operator value.
            Field.IntegerAlarmConditions.Add(New ThirdPartsIntegerAlarmCondition With {.AlarmOperator = cmbOperator.SelectedIndex, .AlarmValue = IntValue})
        End If
        ShowAlarmFields()
        ' The OID is kept so more conditions can be added to the same field.
        txtAlarmValue.Clear()
    End Sub

    Private Sub btnRemoveField_Click(sender As Object, e As EventArgs) Handles btnRemoveField.Click
        If lvwAlarmFields.SelectedIndices.Count = 0 Then Exit Sub
        ' Only the first selected row is removed. Its index is valid in _AlarmFields because the
        ' rows follow the list order.
        _AlarmFields.RemoveAt(lvwAlarmFields.SelectedIndices(0))
        ShowAlarmFields()
    End Sub
#End Region

    Private Sub cmbSnmpVersion_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSnmpVersion.SelectedIndexChanged
        ' Communities serve v1 and v2c; v3 logs in as a user.
        Dim V3 As Boolean = cmbSnmpVersion.SelectedIndex = 2
        txtReadCommunity.Enabled = Not V3
        txtWriteCommunity.Enabled = Not V3
        For Each c As Control In New Control() {txtUser, cmbAuthorization, txtAuthPhrase, cmbPrivacy, txtPrivPhrase}
            c.Enabled = V3
        Next
    End Sub

    Private Sub dudImageIndex_SelectedItemChanged(sender As Object, e As EventArgs) Handles dudImageIndex.SelectedItemChanged
        ' Index 0 loads resource "third_parts_equipment_1". Resources are numbered from 1.
        pctImage.Image = My.Resources.ResourceManager.GetObject("third_parts_equipment_" & (dudImageIndex.SelectedIndex + 1))
    End Sub

    Private Sub chkNewSite_CheckedChanged(sender As Object, e As EventArgs) Handles chkNewSite.CheckedChanged
        cmbLocSite.Enabled = Not chkNewSite.Checked
    End Sub

    Private Sub chkUseDefaultWebBrowser_CheckedChanged(sender As Object, e As EventArgs) Handles chkUseDefaultWebBrowser.CheckedChanged
        txtApplicationPath.Enabled = Not chkUseDefaultWebBrowser.Checked
        btnBrowse.Enabled = Not chkUseDefaultWebBrowser.Checked
        txtParameters.Enabled = Not chkUseDefaultWebBrowser.Checked
    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        If ofdApplication.ShowDialog(Me) = DialogResult.OK Then txtApplicationPath.Text = ofdApplication.FileName
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        ' The callers build the address, port and site from these without further checks.
        Dim Address As Net.IPAddress = Nothing
        Dim Problem As String = Nothing
        ' Only IPv4 addresses pass. The checks run in order, and only the first failing one is
        ' reported.
        If Not Net.IPAddress.TryParse(txtIpAddress.Text.Trim, Address) OrElse Address.AddressFamily <> Net.Sockets.AddressFamily.InterNetwork Then
            Problem = "Enter a valid IP address."
        ElseIf Not ntbSnmpPort.IsTextValid Then
            Problem = "The SNMP port must be a number from 1 to 65535."
        ElseIf cmbSnmpVersion.SelectedIndex = 2 AndAlso txtUser.Text.Length = 0 Then
            Problem = "SNMP v3 needs a user."
        ElseIf grpLocation.Visible AndAlso Not chkNewSite.Checked AndAlso cmbLocSite.SelectedIndex = -1 Then
            Problem = "Choose a site or a new site."
        ElseIf Not chkUseDefaultWebBrowser.Checked AndAlso txtApplicationPath.Text.Trim.Length = 0 Then
            Problem = "Choose the managing application."
        End If
        If Problem IsNot Nothing Then
            MsgBox(Problem, MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        txtIpAddress.Text = Address.ToString
        DialogResult = DialogResult.OK
    End Sub

End Class
