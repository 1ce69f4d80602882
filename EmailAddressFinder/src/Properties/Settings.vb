Namespace Properties
    ''' <summary>
    ''' The application settings: SettingsPasswordPass is the pass that the proxy password is
    ''' encrypted with in the settings file.
    ''' </summary>
    Friend NotInheritable Class Settings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared ReadOnly defaultInstance As Settings = CType(Synchronized(New Settings()), Settings)

        Public Shared ReadOnly Property [Default]() As Settings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSetting(), Global.System.Configuration.DefaultSettingValue("EmailAddressFinder.ProxyPassword.Pass")>
        Public ReadOnly Property SettingsPasswordPass() As String
            Get
                Return CType(Me("SettingsPasswordPass"), String)
            End Get
        End Property
    End Class
End Namespace
