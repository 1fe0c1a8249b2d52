''' <summary>
''' El arranque del programa: abre la base de datos de sus ajustes (la crea desde esquema.sql cuando es nueva),
''' prepara lo que reciben las partes (disco, procesador, tamaño de pantalla, idioma) y muestra la ventana de la
''' parte que se nombra en la línea de órdenes. Las partes que abre otra parte se alcanzan desde esa parte.
''' </summary>
Module Inicio
    Sub Main(argumentos As String())
        Application.EnableVisualStyles()
        Dim conexion = AbrirBase(My.Settings.CadenaConexion)

        Dim disco As String = "", procesador As String = "", valorAzure As String = ""
        Try
            Dim variables As New Utilidades.VariablesIniciales
            disco = variables.Codis()
            procesador = variables.localizarProcesador(valorAzure)
        Catch ex As Exception
            ' Sin WMI ni COM (fuera de Windows) los identificadores quedan vacíos.
        End Try
        ' Sin fila de Pantallas para este equipo las ventanas se quedarían en 0×0; con ancho y alto nulos Redimensionar
        ' toma el área de la pantalla.
        Using orden As New OleDbCommand("INSERT INTO Pantallas (disco) SELECT ? WHERE NOT EXISTS (SELECT * FROM Pantallas WHERE disco=?)", conexion)
            orden.Parameters.AddWithValue("@disco", disco & procesador)
            orden.Parameters.AddWithValue("@disco2", disco & procesador)
            orden.ExecuteNonQuery()
        End Using
        Dim tamaño As New Utilidades.Redimensionar(conexion, disco, procesador)
        Dim idioma = My.Settings.Idioma

        Dim ventana As Form
        Select Case If(argumentos.Length > 0, argumentos(0), "")
            Case "EnvioCarta" : ventana = EnvioCarta.frmPrincipal.Instance(conexion, disco, procesador, idioma)
            Case "ServicioCorreos" : ventana = New ServicioCorreos.frmPrincipal(conexion, disco, procesador, idioma)
            Case "Genero" : ventana = Genero.frmPrincipal.Instance(conexion, disco, procesador, tamaño, idioma)
            Case "ArbolAyuda"
                ' El árbol de ayuda lee sus tablas de parametros.mdb, junto a la base de la empresa.
                AbrirBase("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=parametros.mdb").Close()
                ventana = ArbolAyuda.frmMenuInicio.Instance(conexion, disco, procesador, New UtilidadesNet.RedimensionarNet(conexion, disco, procesador), idioma)
            Case "HistorialClinico" : ventana = HistorialClinico.frmPrincipal.Instance(conexion, disco, procesador, tamaño, idioma, -1)
            Case "Empleados" : ventana = Empleados.frmPrincipal.Instance(conexion, disco, procesador, idioma)
            Case "Servicios"
                ventana = Servicios.frmPrincipal.Instance(New Utilidades.ConexionBD.ConexionBD(conexion), New Utilidades.Utilidades1(conexion, disco, procesador, "", Application.StartupPath), False)
            Case "ComprobacionesCaja"
                If Not New ComprobacionesCaja.ComprobacionesCaja(conexion, disco, procesador, tamaño, idioma).Comprobar() Then Return
                ventana = ComprobacionesCaja.frmComprobacionesCaja.Instance(conexion, disco, procesador, tamaño, idioma, Nothing)
            Case "ConexionRed" : ventana = ConexionRed.frmPrincipal.Instance(conexion, disco, procesador, idioma)
            Case "ConfiguracionRegional" : ventana = ConfiguracionRegional.frmPrincipal.Instance(conexion, disco, procesador, idioma)
            Case "CondicionesUso" : ventana = New CondicionesUso.frmPrincipalTPV(conexion, disco, procesador, tamaño, idioma)
            Case "ConexionNube" : ventana = New ConexionNube.frmPresentacionNube("Reparaciones")
            Case "CopiaSeguridad" : ventana = New CopiaSeguridad.frmPrincipal(conexion, disco, procesador, idioma)
            Case "Clinicas" : ventana = Clinicas.frm_PrincipalTPV.Instance(conexion, disco, procesador, tamaño, idioma)
            Case Else
                Console.Error.WriteLine("Uso: Inicio.exe PARTE   (ArbolAyuda, EnvioCarta, ServicioCorreos, Genero, HistorialClinico, Empleados, Servicios, ComprobacionesCaja, ConexionRed, ConfiguracionRegional, CondicionesUso, ConexionNube, CopiaSeguridad, Clinicas)")
                Return
        End Select
        Application.Run(ventana)
        conexion.Close()
    End Sub

    ''' <summary>Abre la base de la cadena y crea desde esquema.sql las tablas que le falten (todas, cuando es nueva).</summary>
    Function AbrirBase(cadena As String) As OleDbConnection
        Dim conexion As New OleDbConnection(cadena)
        conexion.Open()
        Using orden As New OleDbCommand(IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, "esquema.sql")), conexion)
            orden.ExecuteNonQuery()
        End Using
        Return conexion
    End Function
End Module
