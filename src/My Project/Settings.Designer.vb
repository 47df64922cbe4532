Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ' Optional rule 8: "0" is off, "1" is on.
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Rule8() As String
            Get
                Return CType(Me("Rule8"), String)
            End Get
            Set(value As String)
                Me("Rule8") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.Tablan.My.MySettings
            Get
                Return Global.Tablan.My.MySettings.Default
            End Get
        End Property
    End Module

End Namespace
