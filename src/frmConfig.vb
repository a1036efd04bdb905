' Dialog for editing the FTP control and data, SNMP and Telnet ports of the device behind a
' GraphicMainframe. Apply probes each port against the device first and writes the new values into
' the frame's compatibility settings only if every probe succeeds. The form must be opened through
' the ShowDialog overload so that mfr is set before Apply or the SNMP test uses it. Text and
' checkbox handlers keep Apply enabled only while the fields it needs are valid, and PortChanged
' tells the caller afterwards whether a change was applied.
Imports MyClasses.MetaViewBusiness
Imports DTVMonitor
Imports System.Net
Imports System.Net.Sockets
Public Class frmConfig

    Private mfr As GraphicMainframe
    Private FtpControlBackupPort As UShort
    Private FtpDataBackupPort As UShort
    Private SnmpBackupPort As UShort
    Private HttpBackupPort As UShort
    Private TelnetBackupPort As UShort
    
    ''' <summary>
    ''' Becomes True only after a fully successful Apply; it is never reset within this form.
    ''' </summary>
    Private _PortChanged As Boolean = False
    

    Public ReadOnly Property PortChanged() As Boolean
        Get
            Return _PortChanged
        End Get
    End Property

    ''' <summary>
    ''' Stores the mainframe before the form loads. The inherited parameterless ShowDialog would
    ''' leave mfr as Nothing.
    ''' </summary>
    Overloads Function ShowDialog(ByVal mfr As GraphicMainframe) As DialogResult
        Me.mfr = mfr
        Return MyBase.ShowDialog()
    End Function

    ''' <summary>
    ''' CUShort throws if a box does not hold an integer from 0 to 65535.
    ''' </summary>
    Private Sub frmConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FtpControlBackupPort = CUShort(txtFtpControlPort.Text)
        FtpDataBackupPort = CUShort(txtFtpDataPort.Text)
        SnmpBackupPort = CUShort(txtSnmpPort.Text)
        TelnetBackupPort = CUShort(txtTelnetPort.Text)
    End Sub

    Private Sub chkFtpPassive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFtpPassive.CheckedChanged
        ' In passive mode the data port is not used and is applied as 0, so its box is disabled
        ' and left out of the Apply rule.
        lblFtpDataPort.Enabled = Not chkFtpPassive.Checked
        txtFtpDataPort.Enabled = Not chkFtpPassive.Checked

        btnApply.Enabled = txtFtpControlPort.IsTextValid And txtSnmpPort.IsTextValid And txtTelnetPort.IsTextValid And (chkFtpPassive.Checked Or txtFtpDataPort.IsTextValid)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Dim dialog As New dlgConnecting
        Dim FtpOk, SnmpOk, HttpOk, TelnetOk As Boolean
        ' Centres the progress dialog over this form. For example, Top 100, Height 400 and a
        ' dialog Height of 100 give 100 + 150 = 250.
        dialog.Top = CInt(Me.Top + (Me.Height - dialog.Height) / 2)
        dialog.Left = CInt(Me.Left + (Me.Width - dialog.Width) / 2)
        dialog.PictureBox1.Image = My.Resources.wait
        HttpOk = True
        dialog.lbl.Text = "Testing FTP connection ..."
        dialog.Show(Me)
        ' The probes block the UI thread, so DoEvents lets the dialog repaint its label first.
        Application.DoEvents()
        FtpOk = TestTcpPort(CUShort(txtFtpControlPort.Text))
        If Not chkFtpPassive.Checked Then
            ' In active mode, FTP passes only if both the control port and the data port accept a
            ' connection.
            FtpOk = FtpOk And TestTcpPort(CUShort(txtFtpDataPort.Text))
        End If
        dialog.lbl.Text = "Testing Telnet connection ..."
        Application.DoEvents()
        TelnetOk = TestTcpPort(CUShort(txtTelnetPort.Text))
        dialog.lbl.Text = "Testing SNMP connection ..."
        Application.DoEvents()
        SnmpOk = TestSnmp()
        dialog.Close()
        ' HttpOk is fixed at True, so only the FTP, Telnet and SNMP results decide this branch.
        If FtpOk And SnmpOk And HttpOk And TelnetOk Then
            mfr.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.ControlPort = CUShort(txtFtpControlPort.Text)
            If chkFtpPassive.Checked Then
                ' A DataPort of 0 is how passive mode is recorded.
                mfr.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DataPort = 0
            Else
                mfr.AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DataPort = CInt(txtFtpDataPort.Text)
            End If
            mfr.AssociatedFrame.Mfr2Compatibility.SNMP.Port = CUShort(txtSnmpPort.Text)
            mfr.AssociatedFrame.Mfr2Compatibility.Telnet.Port = CUShort(txtTelnetPort.Text)
            ' After a successful apply, only OK remains available to close the form.
            btnCancel.Enabled = False
            btnApply.Enabled = False
            _PortChanged = True
        Else
            ' One line is added for each service that failed.
            Dim MessageText As String = ""
            If Not FtpOk Then
                MessageText = "FTP connection not available."
            End If

            If Not SnmpOk Then
                MessageText &= vbNewLine & "SNMP connection not available."
            End If
            If Not HttpOk Then
                MessageText &= vbNewLine & "HTTP connection not available."
            End If
            If Not TelnetOk Then
                MessageText &= vbNewLine & "Telnet connection not available."
            End If
            MsgBox(MessageText, MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Close()
    End Sub

    ''' <summary>
    ''' Points SNMP at the typed port for a single Get and treats any exception as failure. It then
    ''' restores the saved port, so the test leaves the configuration unchanged.
    ''' </summary>
    Private Function TestSnmp() As Boolean
        Dim success As Boolean = True
        Dim SavedPort As UShort

        SavedPort = mfr.AssociatedFrame.Mfr2Compatibility.SNMP.Port
        mfr.AssociatedFrame.Mfr2Compatibility.SNMP.Port = CUShort(txtSnmpPort.Text)
        Try
            mfr.AssociatedFrame.Mfr2Compatibility.SNMP.Get(1, 1, True)
        Catch ex As Exception
            success = False
        End Try
        mfr.AssociatedFrame.Mfr2Compatibility.SNMP.Port = SavedPort
        Return success
    End Function

    ''' <summary>
    ''' Opens a TCP connection to the frame's IP address, and reachability means Connect succeeded.
    ''' The socket is closed on both paths, and Disconnect errors are ignored because the connection
    ''' has already been proven.
    ''' </summary>
    Private Function TestTcpPort(ByVal Port As UShort) As Boolean
        Dim s As Socket

        s = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
        Try
            s.Connect(mfr.AssociatedFrame.IpAddress, Port)
        Catch ex As Exception
            s.Close()
            Return False
        End Try
        Try
            s.Disconnect(False)
        Catch ex As Exception

        End Try
        s.Close()
        Return True
    End Function

    ''' <summary>
    ''' One shared handler for all four boxes applies the same enable rule as the passive checkbox.
    ''' </summary>
    Private Sub txt_TextChanged() Handles txtFtpControlPort.TextChanged, txtFtpDataPort.TextChanged, txtSnmpPort.TextChanged, txtTelnetPort.TextChanged
        btnApply.Enabled = txtFtpControlPort.IsTextValid And txtSnmpPort.IsTextValid And txtTelnetPort.IsTextValid And (chkFtpPassive.Checked Or txtFtpDataPort.IsTextValid)
    End Sub

End Class
