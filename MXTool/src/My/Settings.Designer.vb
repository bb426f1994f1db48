Option Strict On
Option Explicit On

Namespace My

    'User settings of the program; every other setting is kept in the database (MXSettings).
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property App_AllowMXBProTrial() As Boolean
            Get
                Return CType(Me("App_AllowMXBProTrial"), Boolean)
            End Get
            Set
                Me("App_AllowMXBProTrial") = Value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.MXTool.My.MySettings
            Get
                Return Global.MXTool.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
