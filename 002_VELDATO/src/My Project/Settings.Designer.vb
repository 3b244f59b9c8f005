Namespace My
    <Global.System.Configuration.SettingsProviderAttribute(GetType(Global.System.Configuration.LocalFileSettingsProvider))>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("127.0.0.1,14330")>
        Public ReadOnly Property 登入人IP() As String
            Get
                Return CType(Me("登入人IP"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("GRAMS_ATT")>
        Public ReadOnly Property 登入人SQL() As String
            Get
                Return CType(Me("登入人SQL"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("127.0.0.1,14330")>
        Public ReadOnly Property 登入人IP2() As String
            Get
                Return CType(Me("登入人IP2"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("GRAMS_ERP")>
        Public ReadOnly Property 登入人SQL2() As String
            Get
                Return CType(Me("登入人SQL2"), String)
            End Get
        End Property
    End Class
End Namespace

Namespace My
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.VELDATO.My.MySettings
            Get
                Return Global.VELDATO.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
