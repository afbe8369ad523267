Namespace My
    ''' <summary>
    ''' The user settings of the program: BranchID and UserID, the branch and user of the last
    ''' login, which FrmLogin selects again on the next start ("0" when there was none), and
    ''' StatusApplication, read by ClsInventory_Account.GetStatuesApplication.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.Classes.UserSettings

        ''' <summary>
        ''' There is one shared instance, wrapped by ApplicationSettingsBase.Synchronized so that
        ''' reads and writes from several threads are serialised; every caller of Default gets this
        ''' same object.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' Until a value is stored, the getter returns the default string "0".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property BranchID() As String
            Get
                ' The value is read through the base class's indexer under the property's own
                ' name, then cast to String.
                Return CType(Me("BranchID"), String)
            End Get
            Set(ByVal value As String)
                ' This changes the value held in memory; it is kept for the next start only if the
                ' settings are saved.
                Me("BranchID") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property UserID() As String
            Get
                Return CType(Me("UserID"), String)
            End Get
            Set(ByVal value As String)
                Me("UserID") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property StatusApplication() As String
            Get
                Return CType(Me("StatusApplication"), String)
            End Get
            Set(ByVal value As String)
                Me("StatusApplication") = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' HideModuleName lets callers write My.Settings without naming MySettingsProperty.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.My.MySettings
            Get
                ' This always hands back the shared synchronised instance, so every part of the
                ' program reads and changes the same values.
                Return Global.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
