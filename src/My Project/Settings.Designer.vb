Namespace My

    ''' <summary>
    ''' The project's settings, as Settings.settings declares them.
    ''' </summary>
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
        Public Property ChangeConnectionString() As String
            Get
                Return CType(Me("ChangeConnectionString"), String)
            End Get
            Set(value As String)
                Me("ChangeConnectionString") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.Calcular_Orden_Inscripcion.My.MySettings
            Get
                Return Global.Calcular_Orden_Inscripcion.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
