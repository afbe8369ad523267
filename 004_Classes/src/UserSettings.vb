''' <summary>
''' The base of the parts' user settings (My.Settings): Mono writes a setting that was not set in
''' the run as empty, so each is set before saving.
''' </summary>
Public MustInherit Class UserSettings
    Inherits Global.System.Configuration.ApplicationSettingsBase

    Public Overrides Sub Save()
        For Each Setting As Global.System.Configuration.SettingsProperty In Properties
            Me(Setting.Name) = Me(Setting.Name)
        Next
        MyBase.Save()
    End Sub
End Class
