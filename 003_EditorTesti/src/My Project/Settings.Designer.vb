Namespace My
    ''' <summary>
    ''' The program's user settings (My Project\Settings.settings): the recent files list.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        Public Property FileRecenti() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("FileRecenti"), Global.System.Collections.Specialized.StringCollection)
            End Get
            Set(ByVal value As Global.System.Collections.Specialized.StringCollection)
                Me("FileRecenti") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.Editor_Testi.My.MySettings
            Get
                Return Global.Editor_Testi.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
