Option Strict On
Option Explicit On

Namespace My

    'The program's settings (My Project/Settings.settings); user settings are saved on exit.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property UseNetworkDatabase() As Boolean
            Get
                Return CType(Me("UseNetworkDatabase"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("UseNetworkDatabase") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property NetworkDBPath() As String
            Get
                Return CType(Me("NetworkDBPath"), String)
            End Get
            Set(ByVal value As String)
                Me("NetworkDBPath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property SplitModeEnabledState() As Boolean
            Get
                Return CType(Me("SplitModeEnabledState"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("SplitModeEnabledState") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8731/AppUpdate.asmx")> _
        Public ReadOnly Property DorvaTor_AppUpdateSvc_AppUpdate() As String
            Get
                Return CType(Me("DorvaTor_AppUpdateSvc_AppUpdate"), String)
            End Get
        End Property
        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8732/Licensing.asmx")> _
        Public ReadOnly Property DorvaTor_LicensingWebSvc_LicenseService() As String
            Get
                Return CType(Me("DorvaTor_LicensingWebSvc_LicenseService"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.DorvaTor.My.MySettings
            Get
                Return Global.DorvaTor.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
