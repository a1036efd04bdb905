Imports System.Globalization
Imports MyClasses.EKSecurity

''' <summary>
''' The program's shared state: the open project, the link being drawn between two frames, the
''' options, the logged user and the scheduler that sets frame variables at given times.
''' </summary>
Public Module Common

#Region "Project and connection state"

    Public CurrentProjectFilePath As String
    Public ProjectPassword As String

    ''' <summary>True while the user draws a link from one frame to another.</summary>
    Public bConnecting As Boolean
    ''' <summary>The site (a Site) and the index of the frame the link being drawn starts from.</summary>
    Public StartConnectionSite As Site
    Public StartConnectionMainframeIndex As Integer
    Public StartPointOfConnection As Point

    ''' <summary>True while dlgNewMainframe is shown for one frame's settings (no site row).</summary>
    Public ShowSmall As Boolean
    Public CancelClickedOnRestoreDialog As Boolean

    Public Enum LedColor
        black
        green
        red
        yellow
    End Enum

#End Region

#Region "Options"

    Public EnableManagingWhenDown As Boolean
    Public DefaultOfflineAsAlarm As Boolean = True
    Public DefaultAllowedFailedRequestes As Integer = 2
    ''' <summary>The manager windows' menu refresh, in milliseconds.</summary>
    Public RefreshInterval As Integer = 1000
    ''' <summary>Above this count of user objects, the managers destroy their hidden slot panels.</summary>
    Public UserObjectsLimit As Integer = 10000
    ''' <summary>The mask that splits a site's addresses from another site's.</summary>
    Public SubnetMask As New NetAddress("255.255.255.0")

    ''' <summary>The number of host bits of SubnetMask (8 for 255.255.255.0).</summary>
    Public Function GetM() As Integer
        Dim m As Integer = 0
        For Each b As Byte In SubnetMask.GetAddressBytes()
            For bit As Integer = 0 To 7
                If (b And (1 << bit)) = 0 Then m += 1
            Next
        Next
        Return m
    End Function

#End Region

#Region "Installation"

    Public Internal As Boolean
    Public IsSetupInstallation As Boolean

    ''' <summary>The folder of the program's own files (users, options, backups, packages).</summary>
    Public Function GetAppDataFolder() As String
        Return IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "MiveTro")
    End Function

#End Region

#Region "Users and device credentials"

    Public LoggedUser As User
    Public eNMSUsers As New UserCollection

    ''' <summary>The user name the program logs in to the frames with (setting DeviceUsername).</summary>
    Public ReadOnly Property SyremexUsername As String
        Get
            Return My.Settings.DeviceUsername
        End Get
    End Property

    ''' <summary>The frames' password (setting DevicePassword).</summary>
    Public ReadOnly Property SyremexPassword As String
        Get
            Return My.Settings.DevicePassword
        End Get
    End Property

    Private _Mfr2Password As String

    ''' <summary>
    ''' The password of the frames of the second generation: the DevicePassword setting, unless the
    ''' login set another for this run.
    ''' </summary>
    Public Property Mfr2SyremexPassword As String
        Get
            If _Mfr2Password Is Nothing Then Return My.Settings.DevicePassword
            Return _Mfr2Password
        End Get
        Set(value As String)
            _Mfr2Password = value
        End Set
    End Property

#End Region

#Region "Helpers"

    ''' <summary>Mixes color over baseColor; opacity 100 gives color, 0 gives baseColor.</summary>
    Public Function MixColors(ByVal color As Color, ByVal baseColor As Color, ByVal opacity As Integer) As Color
        Dim Mix = Function(a As Integer, b As Integer) CInt((a * opacity + b * (100 - opacity)) / 100)
        Return Color.FromArgb(Mix(color.R, baseColor.R), Mix(color.G, baseColor.G), Mix(color.B, baseColor.B))
    End Function

    ''' <summary>True for a number written as the frames write it (a dot before the decimals).</summary>
    Public Function IsNumeric(ByVal value As Object) As Boolean
        Dim d As Double
        Return value IsNot Nothing AndAlso Double.TryParse(value.ToString, NumberStyles.Float, CultureInfo.InvariantCulture, d)
    End Function

    Public Sub DisableCloseButton(ByVal form As Form)
        CloseButton.Disable(form)
    End Sub

#End Region

#Region "Scheduler"

    ''' <summary>The project's SchedulerCls: up to fifty timed sets of a frame variable.</summary>
    Public Scheduler As SchedulerCls
    ''' <summary>The indices of the events due at NextEventTime.</summary>
    Public NextEventIndices As New List(Of Integer)
    Public NextEventTime As Date
    ''' <summary>Runs while the scheduler is on: counts down to the next event and sets it.</summary>
    Public WithEvents tmrScheduler As New Timer With {.Interval = 1000}

    ''' <summary>Finds the next time an enabled event is due and the events due then.</summary>
    Public Sub CalculateNextEvent()
        NextEventIndices.Clear()
        If Scheduler Is Nothing Then Return
        Dim now As Date = Date.Now
        For i As Integer = 0 To Scheduler.Events.Count - 1
            Dim ev = Scheduler.Events(i)
            If Not ev.Enabled Then Continue For
            Dim t As Date = now.Date.AddHours(ev.TimeHour).AddMinutes(ev.TimeMinute)
            ' Days: 0 every day, 1 Monday ... 7 Sunday.
            Do While t <= now OrElse (CInt(ev.Days) <> 0 AndAlso CInt(ev.Days) Mod 7 <> t.DayOfWeek)
                t = t.AddDays(1)
            Loop
            If NextEventIndices.Count = 0 OrElse t < NextEventTime Then
                NextEventIndices.Clear()
                NextEventTime = t
            End If
            If t = NextEventTime Then NextEventIndices.Add(i)
        Next
        ShowCountdown()
    End Sub

    ''' <summary>Runs the scheduler of the project just opened: on while it holds an enabled event.</summary>
    Public Sub StartProjectScheduler()
        CalculateNextEvent()
        tmrScheduler.Enabled = NextEventIndices.Count > 0
    End Sub

    Private Sub tmrScheduler_Tick(sender As Object, e As EventArgs) Handles tmrScheduler.Tick
        If NextEventIndices.Count = 0 Then CalculateNextEvent()
        If NextEventIndices.Count = 0 Then Return
        If Date.Now >= NextEventTime Then
            For Each i As Integer In NextEventIndices.ToArray
                Try
                    RunEvent(Scheduler.Events(i))
                Catch ex As Exception
                    Trace.WriteLine("Scheduler event " & (i + 1) & ": " & ex.Message)
                End Try
            Next
            CalculateNextEvent()
        Else
            ShowCountdown()
        End If
    End Sub

    ''' <summary>Sets the event's variable on its frame, found among the main window's sites.</summary>
    Private Sub RunEvent(ev As SchedulerEventCollection.SchedulerEvent)
        Dim main As frmMain = Application.OpenForms("frmMain")
        If main Is Nothing Then Return
        Dim siteIndex As Integer = main.Sites.GetIndexOf(ev.SiteName)
        If siteIndex = -1 Then Return
        For Each frame As GraphicMainframe In main.Sites(siteIndex).GraphicEquipments.OfType(Of GraphicMainframe)
            If frame.GraphProperties.Label <> ev.FrameLabel OrElse Not frame.GraphProperties.IsOnline Then Continue For
            Dim board As MyClasses.Mainframe.Board
            If ev.Slot = -1 Then board = frame.AssociatedFrame.MainBoard Else board = frame.AssociatedFrame.Slots.Board(CInt(ev.Slot))
            Dim value As Object = ev.Value
            If TypeOf value Is Decimal OrElse TypeOf value Is Double Then value = CDec(value).ToString(CultureInfo.InvariantCulture)
            board.Variables(ev.VariableName).Set(CStr(value), True)
        Next
    End Sub

    ''' <summary>Shows the next event and the time left in the scheduler window, when it is open.</summary>
    Private Sub ShowCountdown()
        Dim f As Form = Application.OpenForms("frmScheduler")
        If f Is Nothing Then Return
        Dim Show = Sub(box As String, text As String)
                       For Each c As Control In f.Controls.Find(box, True)
                           c.Text = text
                       Next
                   End Sub
        If NextEventIndices.Count = 0 Then
            Show("txtNextEventNumber", "-") : Show("txtDays", "-") : Show("txtHours", "--") : Show("txtMins", "--") : Show("txtSecs", "--")
            Return
        End If
        Dim left As TimeSpan = NextEventTime - Date.Now
        If left < TimeSpan.Zero Then left = TimeSpan.Zero
        Show("txtNextEventNumber", String.Join(", ", NextEventIndices.Select(Function(i) (i + 1).ToString)))
        Show("txtDays", left.Days.ToString)
        Show("txtHours", left.Hours.ToString("00"))
        Show("txtMins", left.Minutes.ToString("00"))
        Show("txtSecs", left.Seconds.ToString("00"))
    End Sub

#End Region

End Module
