Namespace My
    ' Los ajustes de la parte: adónde van el servicio web de créditos de correo (contrato IService1) y el correo SMTP.
    ' Por omisión, a esta máquina, donde escuchan los sustitutos de stubs/ServidorCorreo.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:25555/")>
        Public ReadOnly Property ServicioCreditosCorreo() As String
            Get
                Return CType(Me("ServicioCreditosCorreo"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("localhost")>
        Public ReadOnly Property ServidorCorreo() As String
            Get
                Return CType(Me("ServidorCorreo"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.EnvioCarta.My.MySettings
            Get
                Return Global.EnvioCarta.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
