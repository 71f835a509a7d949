Namespace My

    '''<summary>
    '''The application's settings. UpdateUrl is the address that the About box's Update button
    '''reads update.txt and the setup file from; GasFit.exe.config can point it elsewhere.
    '''</summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.vendorsite.example/download/")> _
        Public ReadOnly Property UpdateUrl() As String
            Get
                Return CType(Me("UpdateUrl"), String)
            End Get
        End Property
    End Class

End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.GasFit.My.MySettings
            Get
                Return Global.GasFit.My.MySettings.Default
            End Get
        End Property
    End Module

End Namespace
