''' <summary>
''' La base de datos de cada prueba: una carpeta temporal nueva como carpeta de datos (CARPETA_DATOS, donde el
''' sustituto de datos lleva las rutas de Windows), y en ella una base creada desde db/esquema.sql.
''' </summary>
Public Module BaseDatosPrueba

    ''' <summary>Crea la carpeta y la base, y devuelve la conexión abierta, con una cadena de Access como la que
    ''' reciben las partes.</summary>
    Public Function NuevaBase() As OleDbConnection
        Dim nueva = Path.Combine(Path.GetTempPath(), "prueba-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(nueva)
        Environment.SetEnvironmentVariable("CARPETA_DATOS", nueva)
        Dim conexion As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Path.Combine(nueva, "suite.mdb"))
        conexion.Open()
        Ejecutar(conexion, Esquema())
        Return conexion
    End Function

    ''' <summary>Las órdenes de db/esquema.sql, que crean todas las tablas.</summary>
    Public Function Esquema() As String
        Return File.ReadAllText(Path.Combine(CarpetaPruebas(), "esquema.sql"))
    End Function

    ''' <summary>Las órdenes de db/filas_iniciales.sql, que ponen las filas de ajustes de una base nueva.</summary>
    Public Function FilasIniciales() As String
        Return File.ReadAllText(Path.Combine(CarpetaPruebas(), "filas_iniciales.sql"))
    End Function

    ''' <summary>Copia junto al programa (el ejecutor de las pruebas) la carpeta que la compilación deja junto a las
    ''' pruebas que llaman, como queda junto al programa instalado; falla si la compilación no la deja.</summary>
    <Runtime.CompilerServices.MethodImpl(Runtime.CompilerServices.MethodImplOptions.NoInlining)>
    Public Function Instalar(carpeta As String) As String
        Dim ficheros = Directory.GetFiles(Path.Combine(Path.GetDirectoryName(New Uri(Reflection.Assembly.GetCallingAssembly().CodeBase).LocalPath), carpeta))
        Dim destino = Path.Combine(System.Windows.Forms.Application.StartupPath, carpeta)
        Directory.CreateDirectory(destino)
        For Each fichero In ficheros
            File.Copy(fichero, Path.Combine(destino, Path.GetFileName(fichero)), True)
        Next
        Return destino
    End Function

    Private Function CarpetaPruebas() As String
        Return Path.GetDirectoryName(New Uri(GetType(BaseDatosPrueba).Assembly.CodeBase).LocalPath)
    End Function

    Public Sub Ejecutar(conexion As OleDbConnection, sql As String, ParamArray valores As Object())
        Using orden As New OleDbCommand(sql, conexion)
            For Each dato As Object In valores
                orden.Parameters.AddWithValue("?", dato)
            Next
            orden.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>El primer valor que devuelve la consulta.</summary>
    Public Function Valor(conexion As OleDbConnection, sql As String) As Object
        Using orden As New OleDbCommand(sql, conexion)
            Return orden.ExecuteScalar()
        End Using
    End Function

    ''' <summary>La carpeta de datos de la última base creada.</summary>
    Public Function Carpeta() As String
        Return Environment.GetEnvironmentVariable("CARPETA_DATOS")
    End Function

End Module
