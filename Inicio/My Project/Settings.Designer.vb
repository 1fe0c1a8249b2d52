Namespace My
    ' Los ajustes del arranque: la cadena de conexión de la base de datos y el idioma de las ventanas.
    ' La base de serie es la de la sucursal, <programa>\AppData\Empresa.mdb (donde la busca 063 al restaurar una copia).
    ' Una ruta de Windows en la cadena va a la carpeta de datos (CARPETA_DATOS, o "datos" junto al programa).
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=|DataDirectory|\AppData\Empresa.mdb")>
        Public ReadOnly Property CadenaConexion() As String
            Get
                Return CType(Me("CadenaConexion"), String)
            End Get
        End Property

        ''' <summary>El servidor PostgreSQL de las partes que usan Npgsql (004): el de esta máquina.</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Host=localhost;Port=5432;Database=postgres;Username=postgres;Password=postgres;Persist Security Info=true")>
        Public ReadOnly Property CadenaConexionPostgres() As String
            Get
                Return CType(Me("CadenaConexionPostgres"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Español")>
        Public ReadOnly Property Idioma() As String
            Get
                Return CType(Me("Idioma"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.Inicio.My.MySettings
            Get
                Return Global.Inicio.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
