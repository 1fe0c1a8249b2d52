Namespace My
    ' Los ajustes de la parte: adónde va el servicio web de créditos de correo (contrato IService1), por omisión a esta
    ' máquina, donde escucha el sustituto de stubs/ServidorCorreo.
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
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.ServicioCorreos.My.MySettings
            Get
                Return Global.ServicioCorreos.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
