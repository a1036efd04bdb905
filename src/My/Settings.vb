' Holds the program's user-scoped settings in one shared instance that all callers reach through
' My.Settings. Each property reads and writes its value through the base class indexer, keyed by a
' string that must match the property name exactly. When no saved value exists, the value comes
' from the default in the property's attribute.
Namespace My

    ''' <summary>
    ''' The program's user-scoped settings. Each has its default in its attribute, so no
    ''' app.config is needed; a changed value is kept by Save.
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        ''' <summary>
        ''' Synchronized wraps the instance so that reads and writes from several threads are
        ''' serialized. The instance is created once, when the class is first used, so every caller
        ''' shares the same values.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>The user name the program logs in to the frames with (FTP, Telnet, SSH, EMP).</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("root")> _
        Public Property DeviceUsername() As String
            Get
                ' The indexer returns Object, so the cast is needed; a key that differs from the
                ' property name would fail at run time rather than at compile time.
                Return CType(Me("DeviceUsername"), String)
            End Get
            Set(ByVal value As String)
                ' Assigning through the indexer raises the base class's SettingChanging and
                ' PropertyChanged events before and after the value changes.
                Me("DeviceUsername") = value
            End Set
        End Property

        ''' <summary>The password that goes with DeviceUsername.</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("root")> _
        Public Property DevicePassword() As String
            Get
                Return CType(Me("DevicePassword"), String)
            End Get
            Set(ByVal value As String)
                Me("DevicePassword") = value
            End Set
        End Property

        ''' <summary>The FTP server that holds the program's updates.</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("127.0.0.1")> _
        Public Property UpdateFtpHost() As String
            Get
                Return CType(Me("UpdateFtpHost"), String)
            End Get
            Set(ByVal value As String)
                Me("UpdateFtpHost") = value
            End Set
        End Property

        ''' <summary>
        ''' The default is the text "21", which the settings system converts to Integer because the
        ''' property's type is Integer.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("21")> _
        Public Property UpdateFtpPort() As Integer
            Get
                ' A saved value that is not a valid Integer fails when settings load, before this
                ' cast runs.
                Return CType(Me("UpdateFtpPort"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("UpdateFtpPort") = value
            End Set
        End Property

        ''' <summary>The FTP server that holds the compiled firmware packages.</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("127.0.0.1")> _
        Public Property PackageFtpHost() As String
            Get
                Return CType(Me("PackageFtpHost"), String)
            End Get
            Set(ByVal value As String)
                Me("PackageFtpHost") = value
            End Set
        End Property

        ''' <summary>
        ''' Kept separate from UpdateFtpPort, so packages and updates may come from different
        ''' servers on different ports.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("21")> _
        Public Property PackageFtpPort() As Integer
            Get
                Return CType(Me("PackageFtpPort"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PackageFtpPort") = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' HideModuleName lets callers write My.Settings without naming this module.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.MiveTro.My.MySettings
            Get
                ' Returns the same synchronized instance as MySettings.Default, so values set
                ' through either path are seen by both.
                Return Global.MiveTro.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
