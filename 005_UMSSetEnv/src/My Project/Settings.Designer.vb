Option Strict On
Option Explicit On

Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>The ODBC connection string of the IP_UMS database.</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Driver={MariaDB Unicode};Server=127.0.0.1;Database=IP_UMS;Uid=ums;Pwd=YOUR_PASSWORD")> _
        Public ReadOnly Property UmsOdbc() As String
            Get
                Return CType(Me("UmsOdbc"), String)
            End Get
        End Property

        ''' <summary>The database account that osql and the backup sign in with.</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("ums")> _
        Public ReadOnly Property UmsLogin() As String
            Get
                Return CType(Me("UmsLogin"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("YOUR_PASSWORD")> _
        Public ReadOnly Property UmsPassword() As String
            Get
                Return CType(Me("UmsPassword"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.UMSSetEnv.My.MySettings
            Get
                Return Global.UMSSetEnv.My.MySettings.Default
            End Get
        End Property
    End Module

End Namespace
