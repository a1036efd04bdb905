' A modal dialog that collects the IP address, the generation (new or old), the site and the port
' settings for EMP, SSH, FTP, Telnet and SNMP of a new mainframe, plus an offline-as-alarm flag
' and an allowed-failed-requests count. A caller opens it through one of two ShowDialog overloads,
' either with default ports or with existing values, and both set Advanced. The Load handler then
' sizes the form, fills the site list, proposes the first free IP of a site and opens the ports
' panel when Advanced is set. OK checks the IP and the ports before closing. Each Test button
' checks the IP, tries one protocol and colours its status panel green or red.
Imports System.Text.RegularExpressions
Imports MyClasses
Imports MyControls

Public Class dlgNewMainframe
#Region "Declaration"
    Private pattern As String = "^(\d|[01]?\d\d|2[0-4]\d|25[0-5])\.(\d|[01]?\d\d|2[0-4]\d|25[0-5])\." & _
                                "(\d|[01]?\d\d|2[0-4]\d|25[0-5])\.(\d|[01]?\d\d|2[0-4]\d|25[0-5])$"
    ''' <summary>
    ''' This Match is shared by OK and all Test buttons; each check overwrites it and reads only
    ''' Success.
    ''' </summary>
    Private mc As Match

    'per salvataggio ultimo sito selezionato
    Private LastSite As String
    ''' <summary>
    ''' Stays False while Load runs, so cmbLocSite_SelectedIndexChanged does not show the "site
    ''' full" message for selections made by code during loading.
    ''' </summary>
    Private bLoaded As Boolean

    ''' <summary>
    ''' Set by both ShowDialog overloads and read in Load to open the ports panel at once.
    ''' </summary>
    Private Advanced As Boolean

    ''' <summary>
    ''' Fills the port fields with the same defaults that the other overload compares against (8888,
    ''' 22, 21, 0, 23, 161), with passive FTP on, before showing the dialog modally.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal advanced As Boolean) As DialogResult
        Me.Advanced = advanced
        ntbEmpPort.Text = "8888"
        ntbSshPort.Text = "22"
        txtFtpControlPort.Text = "21"
        chkFtpPassive.Checked = True
        txtFtpDataPort.Text = "0"
        txtTelnetPort.Text = "23"
        txtSnmpPort.Text = "161"
        chkOfflineAsAlarm.Checked = DefaultOfflineAsAlarm
        nudAllowedFailedRequestes.Value = DefaultAllowedFailedRequestes
        Return MyBase.ShowDialog()
    End Function

    Public Overloads Function ShowDialog(ByVal IpAddress As String, ByVal UseEmp As Boolean, ByVal EmpPort As Integer, _
                                         ByVal SshPort As Integer, ByVal FtpPort As Integer, _
                                         ByVal FtpDataPort As Integer, ByVal TelnetPort As Integer, _
                                         ByVal SnmpPort As Integer, ByVal OfflineAsAlarm As Boolean, _
                                         ByVal AllowedFailedRequestes As Integer) As DialogResult
        ' Any value that differs from its default opens the advanced panel. For example, SshPort =
        ' 2222 makes Advanced True even when every other value is a default.
        Advanced = EmpPort <> 8888 OrElse SshPort <> 22 OrElse FtpPort <> 21 OrElse FtpDataPort <> 0 OrElse TelnetPort <> 23 OrElse _
                   SnmpPort <> 161 OrElse OfflineAsAlarm <> DefaultOfflineAsAlarm OrElse AllowedFailedRequestes <> DefaultAllowedFailedRequestes
        txtIP.Text = IpAddress
        rdbNewGen.Checked = UseEmp
        rdbOldGen.Checked = Not UseEmp
        ntbEmpPort.Text = EmpPort
        ntbSshPort.Text = SshPort
        txtFtpControlPort.Text = FtpPort
        ' A data port of 0 stands for passive mode, matching the default of 0 with passive checked
        ' in the other overload.
        If FtpDataPort = 0 Then
            chkFtpPassive.Checked = True
        Else
            chkFtpPassive.Checked = False
        End If
        txtFtpDataPort.Text = FtpDataPort
        txtTelnetPort.Text = TelnetPort
        txtSnmpPort.Text = SnmpPort
        chkOfflineAsAlarm.Checked = OfflineAsAlarm
        ' Clamps the count into the control's Minimum..Maximum range, so a value above Maximum
        ' shows as Maximum instead of making the Value assignment throw.
        nudAllowedFailedRequestes.Value = Math.Min(Math.Max(CDec(AllowedFailedRequestes), nudAllowedFailedRequestes.Minimum), nudAllowedFailedRequestes.Maximum)
        Return MyBase.ShowDialog()
    End Function
#End Region

#Region "Form"
    Private Sub dlgNewMainframe_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        bLoaded = False
        pnlPorts.Visible = False
        btnAdvanced.Enabled = True
        pnlEmpTest.BackColor = SystemColors.Control
        pnlSshTest.BackColor = SystemColors.Control
        pnlFtpTest.BackColor = SystemColors.Control
        pnlTelnetTest.BackColor = SystemColors.Control
        pnlSnmpTest.BackColor = SystemColors.Control

        ' Sites.Count is read as a Boolean, so the site panel appears only when ShowSmall is False
        ' and there is at least one site.
        If Not ShowSmall AndAlso frmMain.Sites.Count Then
            For i As Byte = 0 To frmMain.Sites.Count - 1
                If frmMain.Sites(i).GraphicEquipments.Count > 0 Then
                    Exit For
                End If
            Next

            ' The form height is built from the visible parts plus a fixed margin of 51. The
            ' collapsed branch below leaves out the site panel and the splitter.
            Me.SplitContainer1.Panel1Collapsed = False
            'adatto la dimensione al contenuto
            Me.Height = SplitContainer1.Panel1.Height + SplitContainer1.SplitterWidth + _
                        pnlPorts.Top + TableLayoutPanel1.Height + 51

            'popolo la combo site
            'pulisco prima se gia' contiene roba
            cmbLocSite.Items.Clear()
            cmbLocSite.Text = ""
            For v As Byte = 0 To frmMain.Sites.Count - 1
                cmbLocSite.Items.Add(frmMain.Sites(v).SiteName)
            Next
        Else
            Me.SplitContainer1.Panel1Collapsed = True
            'adatto la dimensione al contenuto
            Me.Height = pnlPorts.Top + TableLayoutPanel1.Height + 51
        End If

        ' With a remembered site the IP is filled by calling the handler. Otherwise selecting the
        ' last item fills it through SelectedIndexChanged.
        If Not ShowSmall Then
            ' A new site starts with an empty IP, because there are no existing addresses to
            ' choose from.
            If chkNewSite.Checked Then
                txtIP.Text = ""
            Else
                'se presente precedentemente aggiunto carico
                If LastSite <> "" AndAlso frmMain.Sites.GetIndexOf(LastSite) <> -1 Then
                    cmbLocSite.Text = LastSite
                    cmbLocSite_SelectedIndexChanged(Nothing, EventArgs.Empty)
                    ' Puts the caret at the end of the proposed address.
                    txtIP.SelectionStart = txtIP.Text.Length
                Else
                    ' Selecting the last site fills the IP through SelectedIndexChanged. With no
                    ' items, Count - 1 is -1, so nothing is selected.
                    cmbLocSite.SelectedIndex = cmbLocSite.Items.Count - 1
                End If
            End If
        End If

        ' Keeps the button row 40 pixels above the bottom edge after the height changes above.
        TableLayoutPanel1.Top = Me.Height - TableLayoutPanel1.Height - 40

        ' Reuses the Advanced button handler, so the panel expands and the form grows the same way
        ' as a user click.
        If Advanced Then btnAdvanced_Click(Nothing, EventArgs.Empty)
        ' The form is made visible here so the focus request that follows can take effect.
        Me.Show()
        txtIP.Focus()
        bLoaded = True
    End Sub

    Private Sub chkFtpPassive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFtpPassive.CheckedChanged
        ' The data port can only be edited when passive mode is off, because FTP tests use it only
        ' in that case.
        lblFtpDataPort.Enabled = Not chkFtpPassive.Checked
        txtFtpDataPort.Enabled = Not chkFtpPassive.Checked
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        'Controlli

        'IP Address
        mc = Regex.Match(txtIP.Text, pattern)
        ' The checks run in order. The first failure shows a message and leaves the dialog open,
        ' with DialogResult still unset.
        If Not mc.Success Then
            MsgBox("IP Address not valid.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If Not txtFtpControlPort.IsTextValid Then
            MsgBox("FTP Port not valid.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If Not chkFtpPassive.Checked AndAlso Not txtFtpDataPort.IsTextValid Then
            MsgBox("FTP Data Port not valid.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If Not txtTelnetPort.IsTextValid Then
            MsgBox("Telnet Port not valid.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If Not txtSnmpPort.IsTextValid Then
            MsgBox("SNMP Port not valid.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The site is remembered only after all checks pass.
        LastSite = cmbLocSite.Text

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub txtIpAddress_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP.KeyPress 'evita di inserire caratteri diversi da cifre e punti
        ' Enter (13) is marked handled so it does not reach the text box. The following test turns
        ' any key that is not a digit, a dot or Backspace (8) into Chr(0), and the key is dropped.
        If Asc(e.KeyChar) = 13 Then e.Handled = True 'Enter

        'evita caratteri diversi da cifre e punti
        If Not e.KeyChar Like "[0-9]" And Not e.KeyChar Like "." And Not Asc(e.KeyChar) = 8 Then e.KeyChar = Chr(0)
    End Sub

    Private Sub chkNewSite_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNewSite.CheckedChanged
        If chkNewSite.Checked Then
            lblLocSite.Enabled = False
            cmbLocSite.Enabled = False
            ' Setting index -1 raises SelectedIndexChanged with empty text, which that handler
            ' ignores.
            cmbLocSite.SelectedIndex = -1
        Else
            ' Selecting the first site raises SelectedIndexChanged, which may already fill the IP.
            ' The lines below fill it again from the same site.
            cmbLocSite.SelectedIndex = 0
            lblLocSite.Enabled = True
            cmbLocSite.Enabled = True
            If frmMain.Sites(frmMain.Sites.GetIndexOf(cmbLocSite.Text)).GraphicEquipments.Count Then
                Dim ip As NetAddress = frmMain.Sites(frmMain.Sites.GetIndexOf(cmbLocSite.Text)).GetFirstFreeCurrentIpAddress
                If ip IsNot Nothing Then txtIP.Text = ip.ToString
            End If
        End If
    End Sub

    Private Sub cmbLocSite_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLocSite.SelectedIndexChanged
        'riempio con il primo ip disponibile
        If cmbLocSite.Text.Length Then
            Dim idx As Integer = frmMain.Sites.GetIndexOf(cmbLocSite.Text)
            ' A site with equipment gets its first free address. If it has none, the IP is left as
            ' it was and a message appears, but only after loading. A site with no equipment
            ' clears the IP.
            If frmMain.Sites(idx).GraphicEquipments.Count Then
                Dim ip As NetAddress = frmMain.Sites(idx).GetFirstFreeCurrentIpAddress
                If ip Is Nothing Then
                    'sito pieno
                    If bLoaded Then MsgBox("Is not possible to add new mainframes to site " & cmbLocSite.Text & ".", MsgBoxStyle.Exclamation)
                    Exit Sub
                Else
                    txtIP.Text = ip.ToString
                End If
            Else
                txtIP.Text = ""
            End If
        End If
    End Sub

    Private Sub btnAdvanced_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdvanced.Click
        ' The panel can only be opened, once. Disabling the button stops the height from being
        ' added twice.
        If Not pnlPorts.Visible Then
            btnAdvanced.Enabled = False
            pnlPorts.Visible = True
            Me.Height += pnlPorts.Height
            TableLayoutPanel1.Top = Me.Height - TableLayoutPanel1.Height - 40
        End If
    End Sub
#End Region

    Private Sub rdbNewGen_CheckedChanged(sender As Object, e As EventArgs) Handles rdbNewGen.CheckedChanged
        ' Only the parameter panel for the chosen generation stays editable.
        pnlNewGenParams.Enabled = rdbNewGen.Checked
        pnlOldGenParams.Enabled = Not rdbNewGen.Checked
    End Sub

    Private Sub btnEmpTest_Click(sender As Object, e As EventArgs) Handles btnEmpTest.Click
        'IP Address
        mc = Regex.Match(txtIP.Text, pattern)
        If Not mc.Success Then
            MsgBox("IP Address not valid.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        btnEmpTest.Enabled = False
        ' Host and port come straight from the form fields. Any exception from the probe is shown
        ' to the user and counts as a failure.
        Dim empClient As New CommunicationProtocols.EMP.EmpClient("EMP_USER_PLACEHOLDER", "EMP_PASSPHRASE_PLACEHOLDER") With {.Host = txtIP.Text, .Port = ntbEmpPort.Text, .Secured = True}
        Dim bOk As Boolean = False
        Try
            bOk = empClient.AreYouThere(2000)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

        If bOk Then
            pnlEmpTest.BackColor = Color.SpringGreen
        Else
            pnlEmpTest.BackColor = Color.Red
        End If
        btnEmpTest.Enabled = True
    End Sub

    Private Sub btnTestSsh_Click(sender As Object, e As EventArgs) Handles btnTestSsh.Click
        'IP Address
        mc = Regex.Match(txtIP.Text, pattern)
        If Not mc.Success Then
            MsgBox("IP Address not valid.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        btnTestSsh.Enabled = False
        Dim bOk As Boolean = False
        ' Success means only that Connect returned without throwing. The Using block disposes the
        ' client on either path.
        Using sshClient As New Renci.SshNet.SshClient(txtIP.Text, CInt(ntbSshPort.Text), SyremexUsername, SyremexPassword)
            Try
                sshClient.Connect()
                bOk = True
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End Using

        If bOk Then
            pnlSshTest.BackColor = Color.SpringGreen
        Else
            pnlSshTest.BackColor = Color.Red
        End If
        btnTestSsh.Enabled = True
    End Sub

    Private Sub btnFtpTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFtpTest.Click
        'IP Address
        mc = Regex.Match(txtIP.Text, pattern)
        If Not mc.Success Then
            MsgBox("IP Address not valid.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        btnFtpTest.Enabled = False
        Dim bOk As Boolean = False
        Using FtpClient As New CommunicationProtocols.FtpClient.FtpClient
            FtpClient.Credentials = New System.Net.NetworkCredential(SyremexUsername, Mfr2SyremexPassword)
            FtpClient.Host = txtIP.Text
            FtpClient.Port = txtFtpControlPort.Text
            ' The data mode here follows the same rule as ShowDialog: passive uses AutoPassive,
            ' and otherwise the typed data port is used with SpecifiedPortPassive.
            If chkFtpPassive.Checked Then
                FtpClient.DataConnectionType = CommunicationProtocols.FtpClient.FtpDataConnectionType.AutoPassive
            Else
                FtpClient.DataConnectionType = CommunicationProtocols.FtpClient.FtpDataConnectionType.SpecifiedPortPassive
                FtpClient.DataPort = txtFtpDataPort.Text
            End If

            Try
                FtpClient.Connect()
                bOk = True
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End Using

        If bOk Then
            pnlFtpTest.BackColor = Color.SpringGreen
        Else
            pnlFtpTest.BackColor = Color.Red
        End If
        btnFtpTest.Enabled = True
    End Sub

    Private Sub btnTelnetTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTelnetTest.Click
        'IP Address
        mc = Regex.Match(txtIP.Text, pattern)
        If Not mc.Success Then
            MsgBox("IP Address not valid.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        btnTelnetTest.Enabled = False
        Dim bOk As Boolean = False
        Using telnetClient As New CommunicationProtocols.Telnet
            Try
                ' The session is closed right after a successful Open. Any failure leaves bOk
                ' False and shows the message.
                telnetClient.Open(SyremexUsername, Mfr2SyremexPassword, txtIP.Text, txtTelnetPort.Text)
                bOk = True
                telnetClient.Close()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End Using

        If bOk Then
            pnlTelnetTest.BackColor = Color.SpringGreen
        Else
            pnlTelnetTest.BackColor = Color.Red
        End If
        btnTelnetTest.Enabled = True
    End Sub

    Private Sub btnSnmpTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSnmpTest.Click
        'IP Address
        mc = Regex.Match(txtIP.Text, pattern)
        If Not mc.Success Then
            MsgBox("IP Address not valid.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        btnSnmpTest.Enabled = False
        TestSnmp()
        btnSnmpTest.Enabled = True
    End Sub

    ''' <summary>
    ''' Sends one version 2 Get for a fixed OID with community "public". Unlike the other tests, a
    ''' failure only turns the panel red and shows no message.
    ''' </summary>
    Private Sub TestSnmp()
        Dim manager As New CommunicationProtocols.SnmpManager.Manager()
        Try
            manager.Get(CommunicationProtocols.SnmpManager.Manager.SnmpVersion.Ver2, "public", "1.3.6.1.4.1.19222.1.1.1", txtIP.Text, txtSnmpPort.Text, True, 1000)
            pnlSnmpTest.BackColor = Color.SpringGreen
        Catch ex As Exception
            pnlSnmpTest.BackColor = Color.Red
        End Try
    End Sub

#Region "Fonts Style"
    'Set the font styles for this form
    Private Sub dlgNewMainframe_FontChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FontChanged
        ' Runs whenever the form font changes, so child controls follow the new family and size.
        SetFontStyles()
    End Sub

    'Set controls' font style
    Protected Sub SetFontStyles()
        SetFontStyles(Me, Me, Me.Font)
    End Sub

    'Set font styles for the control and all its children.
    Protected Shared Sub SetFontStyles(ByVal topControl As Control, _
        ByVal parent As Control, ByVal referenceFont As Font)

        ' Children are handled before their parent control, all the way down the tree.
        For Each ctrl As Control In parent.Controls
            If ctrl.Controls IsNot Nothing AndAlso ctrl.Controls.Count > 0 Then
                'Recursive call to the function
                SetFontStyles(topControl, ctrl, referenceFont)
            End If
            ' Only controls whose font differs from the form's are rebuilt, and each keeps its own
            ' style. For example, a bold 8-point label under a form changed to 10-point becomes
            ' bold 10-point.
            If Not ctrl.Font.Equals(topControl.Font) Then
                ctrl.Font = New Font(referenceFont, ctrl.Font.Style)
            End If
        Next
    End Sub
#End Region

End Class
