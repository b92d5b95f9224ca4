Namespace My

    'The settings that Form1 sets and reads, as My.Settings.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property Pfad() As String
            Get
                Return CType(Me("Pfad"), String)
            End Get
            Set
                Me("Pfad") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property benutzer() As String
            Get
                Return CType(Me("benutzer"), String)
            End Get
            Set
                Me("benutzer") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property Passwort() As String
            Get
                Return CType(Me("Passwort"), String)
            End Get
            Set
                Me("Passwort") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property FTPlink() As String
            Get
                Return CType(Me("FTPlink"), String)
            End Get
            Set
                Me("FTPlink") = Value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("https://raw.githubusercontent.com/ZenneVan/MyFTPCloud/master/MyFTPCloud_Connection.exe")>
        Public ReadOnly Property Downloadlink() As String
            Get
                Return CType(Me("Downloadlink"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.MyFTPCloud.My.MySettings
            Get
                Return Global.MyFTPCloud.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
