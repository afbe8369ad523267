Namespace My
    ''' <summary>
    ''' The user settings of this part: ExitU (GetSaveExit), SX and SY (GetSaveSize), and the
    ''' default times TF and TT of the time pickers.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.Classes.UserSettings

        ''' <summary>
        ''' Synchronized wraps the single shared instance so that every read and write goes through
        ''' a lock, and every caller reaches that one wrapped instance through Default.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' Each property reads and writes through the ApplicationSettingsBase indexer, so its
        ''' string key must match the property name exactly. Being user-scoped, a value set here
        ''' lasts beyond the run only after Save, which in UserSettings first sets every setting.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property ExitU() As String
            Get
                Return CType(Me("ExitU"), String)
            End Get
            Set(ByVal value As String)
                Me("ExitU") = value
            End Set
        End Property

        ''' <summary>
        ''' Kept as strings with a default of "0", so callers convert the value themselves; "0" is
        ''' what they read until a size has been saved.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property SX() As String
            Get
                Return CType(Me("SX"), String)
            End Get
            Set(ByVal value As String)
                Me("SX") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property SY() As String
            Get
                Return CType(Me("SY"), String)
            End Get
            Set(ByVal value As String)
                Me("SY") = value
            End Set
        End Property

        ''' <summary>
        ''' The defaults "00:00" and "23:59" are in HH:mm form, so a pair that was never saved spans
        ''' a whole day.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("00:00")>
        Public Property TF() As String
            Get
                Return CType(Me("TF"), String)
            End Get
            Set(ByVal value As String)
                Me("TF") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("23:59")>
        Public Property TT() As String
            Get
                Return CType(Me("TT"), String)
            End Get
            Set(ByVal value As String)
                Me("TT") = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' HideModuleName lets code in this part write My.Settings without naming MySettingsProperty.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        ''' <summary>
        ''' Returns the same synchronized instance as MySettings.Default, so every access shares one
        ''' set of values.
        ''' </summary>
        Friend ReadOnly Property Settings() As Global.Classes.My.MySettings
            Get
                Return Global.Classes.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
