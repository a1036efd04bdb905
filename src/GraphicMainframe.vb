' Shows one mainframe as a drawable equipment control within a site and links it to a Mainframe
' object that holds its connection settings. Each constructor builds the GraphicProperties and
' equipment, sets the control size, marks it offline, and starts refreshing unless DoNotRefresh is
' passed. Private flags and counters record long-running jobs (root update, backup, restore,
' reboot), and read-only properties expose them. DoBackupAsync starts a backup on a new thread and
' picks the EMP or MFR2 routine from the frame's UseEmp setting.
Imports MiveTro.GraphicEquipment
Imports System.Threading
Imports System.IO.Compression
Imports System.ComponentModel
Imports System.Security.Cryptography

Partial Public Class GraphicMainframe
    Inherits GraphicEquipment
#Region "Properties"
    Friend WithEvents bgwWaitBooting As System.ComponentModel.BackgroundWorker
    Friend WithEvents bgwGetAlarms As System.ComponentModel.BackgroundWorker
    Friend WithEvents bgwReboot As System.ComponentModel.BackgroundWorker
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tsmiRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiRefreshDebug As ToolStripMenuItem
    Friend WithEvents tsmiMonitoringFields As ToolStripMenuItem
    Friend WithEvents cmsSettings As ContextMenuStrip
    Friend WithEvents tsmiSettings As ToolStripMenuItem
    Friend WithEvents tsmiRename As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents tsmiConnectToSimplex As ToolStripMenuItem
    Friend WithEvents tsmiConnectToDuplex As ToolStripMenuItem
    Friend WithEvents cmsGraphics As ContextMenuStrip
    Friend WithEvents tsmiGraphics As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tsmiPing As ToolStripMenuItem
    Friend WithEvents tsmiShellTerminal As ToolStripMenuItem
    Friend WithEvents tsmiReadSN As ToolStripMenuItem
    Friend WithEvents tsmiCurrentAlarmList As ToolStripMenuItem
    Friend _ChildManager As frmManager
    Friend WithEvents tsmiManage As ToolStripMenuItem
    Friend WithEvents cmsMenu As ContextMenuStrip
    Private components As IContainer
    Friend WithEvents tmrWaitRefresh As System.Windows.Forms.Timer

    Private ManageFormOpening As Boolean
    Private CollectingAlarms As Boolean
    Private ReturnedFromAlarms As Boolean

    ''' <summary>
    ''' Root update state. Only _RootUpdateWorking is exposed, through the read-only
    ''' RootUpdateWorking property.
    ''' </summary>
    Dim RootUpdateToDo As Boolean = False
    Dim _RootUpdateWorking As Boolean = False
    Dim RootUpdateResult As Boolean

    ''' <summary>
    ''' Backup state. DoBackupAsync assigns DoBackupThread, and the busy flag, percentage and result
    ''' are published through the BackingUp, BackupPercentage and BackupResult properties.
    ''' </summary>
    Private DoBackupThread As Thread
    Private _BackingUp As Boolean = False
    Private _BackupPercentage As Integer
    Private _BackupResult As Boolean
    Private MD5 As New MD5CryptoServiceProvider

    ''' <summary>
    ''' Restore state, exposed through Restoring, RestorePercentage and RestoreResult in the same
    ''' way as the backup fields.
    ''' </summary>
    Private DoRestoreThread As Thread
    Private _Restoring As Boolean
    Private _RestorePercentage As Integer
    Private _RestoreResult As Boolean
    Private restoredFileCount As Integer

    Private _Rebooting As Boolean
    Private bWaitBooting As Boolean

    ''' <summary>
    ''' A plain read/write flag; setting Updating has no side effects in this class.
    ''' </summary>
    Private _Updating As Boolean = False
    Public Property Updating As Boolean
        Get
            Return _Updating
        End Get
        Set(value As Boolean)
            _Updating = value
        End Set
    End Property

    Private CheckForEmp As Boolean = True
    Private IsFirstRefresh As Boolean = True
#End Region

#Region "Events"
    Public Event ReadSerialNumber As ReadSerialNumberEventHandler 'Event raised when "Read SN" is clicked from the Menu
    Public Event ConnectingTo As ConnectingToEventHandler 'Event raised when "Connect to duplex/simplex" is clicked from the Menu
    Public Event EndingConnection As EndingConnectionEventHandler 'Event raised when the connection to the Frame has ended

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Builds a frame using the default service ports, setting only its address and FTP
    ''' credentials.
    ''' </summary>
    Public Sub New(ParentSite As Site, CurrentIP As NetAddress, Optional DoNotRefresh As Boolean = False)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        DoubleBuffered = True

        ' smallFont is one point smaller than the control font, so a 9pt font gives 8pt.
        smallFont = New Font(Font.Name, Font.Size - 1)

        ' The width follows the parent site's width, so all frames in a site line up; GetHeigth
        ' supplies the height.
        Me.Size = New Size(ParentSite.Width, GetHeigth())
        Me.BackColor = DefaultBackColor
        'Initial equipment config
        _GraphProperties = New GraphicProperties(Me, ParentSite)
        ' The default label numbers the new frame after those already in the site, so a site
        ' holding two equipments names it "Frame 3".
        _GraphProperties.Label = "Frame " & (ParentSite.GraphicEquipments.Count + 1).ToString
        _Equipment = New MainframeEquipment(CurrentIP.ToString)

        'Credentials by default
        AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.Credentials = New Net.NetworkCredential(Common.SyremexUsername, Common.Mfr2SyremexPassword)

        ' The control starts in the offline state, so it shows offline until a refresh reports
        ' otherwise.
        Call SetAsOffline()

        ' The flag is stored before the check below, so other code can tell that this frame was
        ' created without automatic refresh.
        Me.DoNotRefresh = DoNotRefresh

        If Not DoNotRefresh Then
            ' Start the task to refresh the values
            Call StartRefresh()
        End If
    End Sub

    ''' <summary>
    ''' Builds a frame with explicit ports for EMP, SSH, FTP, FTP data, Telnet and SNMP, plus the
    ''' offline-alarm and failed-request settings.
    ''' </summary>
    Sub New(ParentSite As Site, CurrentIP As NetAddress, EmpPort As Integer, SshPort As Integer, FtpPort As Integer, FtpDataPort As Integer, TelnetPort As Integer, SnmpPort As Integer, OfflineAsAlarm As Boolean, AllowedFailedRequestes As Integer, Optional DoNotRefresh As Boolean = False)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        DoubleBuffered = True

        smallFont = New Font(Font.Name, Font.Size - 1)

        Me.Size = New Size(ParentSite.Width, GetHeigth())
        Me.BackColor = DefaultBackColor
        'Initial equipment config
        _GraphProperties = New GraphicProperties(Me, ParentSite)
        _GraphProperties.Label = "Frame " & (ParentSite.GraphicEquipments.Count + 1).ToString
        _Equipment = New MainframeEquipment(CurrentIP.ToString)

        AssociatedFrame.EmpPort = EmpPort
        AssociatedFrame.SshPort = SshPort

        'Credentials by default
        AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.Credentials = New System.Net.NetworkCredential(Common.SyremexUsername, Common.Mfr2SyremexPassword)

        ' CUShort throws OverflowException for values outside 0 to 65535, so an FtpPort of 70000
        ' stops construction here.
        AssociatedFrame.Mfr2Compatibility.FTP.Port = CUShort(FtpPort)

        ' An FtpDataPort of 0 leaves the session's default mode unchanged; any other value turns
        ' off passive mode and fixes the data port to that number.
        If FtpDataPort <> 0 Then
            AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.UsePassive = False
            AssociatedFrame.Mfr2Compatibility.FTP.PrimarySession.DataPort = FtpDataPort
        End If

        AssociatedFrame.Mfr2Compatibility.Telnet.Port = CUShort(TelnetPort)
        AssociatedFrame.Mfr2Compatibility.SNMP.Port = CUShort(SnmpPort)

        ' Both values go into base-class fields: whether an offline frame counts as an alarm, and
        ' how many failed requests are tolerated.
        _OfflineAsAlarm = OfflineAsAlarm
        _AllowedSnmpFault = AllowedFailedRequestes

        _Equipment = AssociatedFrame

        Call SetAsOffline()

        Me.DoNotRefresh = DoNotRefresh

        If Not DoNotRefresh Then
            ' Start the task to refresh the values
            Call StartRefresh()
        End If
    End Sub

#End Region

#Region "Getters Setters"

    Public Property ChildManager() As MiveTro.frmManager
        Get
            Return _ChildManager
        End Get
        Set(value As MiveTro.frmManager)
            _ChildManager = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the base-class _Equipment typed as MyClasses.Mainframe; every port and credential
    ''' assignment in the constructors goes through this property.
    ''' </summary>
    Public ReadOnly Property AssociatedFrame() As MyClasses.Mainframe
        Get
            Return _Equipment
        End Get
    End Property

    Public ReadOnly Property RootUpdateWorking As Boolean
        Get
            Return _RootUpdateWorking
        End Get
    End Property

    Public ReadOnly Property BackingUp As Boolean
        Get
            Return _BackingUp
        End Get
    End Property

    Public ReadOnly Property BackupPercentage As Integer
        Get
            Return _BackupPercentage
        End Get
    End Property

    Public ReadOnly Property BackupResult As Boolean
        Get
            Return _BackupResult
        End Get
    End Property
    Public ReadOnly Property Restoring As Boolean
        Get
            Return _Restoring
        End Get
    End Property

    Public ReadOnly Property RestorePercentage As Integer
        Get
            Return _RestorePercentage
        End Get
    End Property

    Public ReadOnly Property RestoreResult As Boolean
        Get
            Return _RestoreResult
        End Get
    End Property

    Public ReadOnly Property Rebooting As Boolean
        Get
            Return _Rebooting
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Builds the window caption. With Option Strict off, the octet strings are compared as numbers
    ''' to detect the private ranges 10.x, 172.16 to 172.31 and 192.168.
    ''' </summary>
    Public Function GetFormText() As String
        Dim retVal As String = ""
        Dim ipbase As String() = AssociatedFrame.IpAddress.Split(".")
        If ipbase(0) = 10 Or (ipbase(0) = 172 And (ipbase(1) >= 16 And ipbase(1) <= 31)) Or (ipbase(0) = 192 And ipbase(1) = 168) Then
            retVal = AssociatedFrame.IpAddress
            If GraphProperties.Label.Length <> 0 Then
                retVal &= "    " & GraphProperties.ParentSite.SiteName & " - " & GraphProperties.Label
            End If
        Else
            ' A public address is not shown at all; the caption is just "North - Frame 1".
            retVal = GraphProperties.ParentSite.SiteName & " - " & GraphProperties.Label
        End If
        Return retVal

    End Function

    ''' <summary>
    ''' Atempts to download the configuration of the Mainframe
    ''' </summary>
    ''' <param name="BackupParameters"></param>
    Public Sub DoBackupAsync(BackupParameters As BackupParam)
        ' UseEmp selects DoBackup, otherwise DoMfr2Backup. Either way BackupParameters is passed
        ' as the thread's object argument, and the method returns at once without waiting. Each
        ' call replaces DoBackupThread, so only the most recently started thread stays referenced.
        If AssociatedFrame.UseEmp Then
            DoBackupThread = New Thread(AddressOf DoBackup)
            DoBackupThread.Start(BackupParameters)
        Else
            DoBackupThread = New Thread(AddressOf DoMfr2Backup)
            DoBackupThread.Start(BackupParameters)
        End If
    End Sub

End Class
