Namespace My
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property key() As String
            Get
                Return CType(Me("key"), String)
            End Get
            Set(ByVal value As String)
                Me("key") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property user() As String
            Get
                Return CType(Me("user"), String)
            End Get
            Set(ByVal value As String)
                Me("user") = value
            End Set
        End Property

        ''' <summary>The program's first start on this machine, recorded once; the trial counts from it.</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property firstStart() As Date
            Get
                Return CType(Me("firstStart"), Date)
            End Get
            Set(ByVal value As Date)
                Me("firstStart") = value
            End Set
        End Property

        ''' <summary>The page that holds the latest version number.</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("http://www.convertersoft.example/pdf-to-html/version.txt")> _
        Public ReadOnly Property updateUrl() As String
            Get
                Return CType(Me("updateUrl"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.My.MySettings
            Get
                Return Global.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
