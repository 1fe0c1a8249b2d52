''' <summary>
''' El arranque del programa: abre la base de datos de sus ajustes (la crea desde esquema.sql cuando es nueva),
''' prepara lo que reciben las partes (disco, procesador, tamaño de pantalla, idioma) y muestra la ventana de la
''' parte que se nombra en la línea de órdenes. Las partes que abre otra parte se alcanzan desde esa parte.
''' </summary>
Module Inicio
    Sub Main(argumentos As String())
        Application.EnableVisualStyles()
        ' Como en .NET Framework, un error en un manejador se muestra y el programa sigue (sin esto Mono lo termina).
        AddHandler Application.ThreadException, AddressOf MostrarError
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
            Case "SMS"
                ' El gráfico de envíos de 047 graba en Configuracion.mdb, junto al programa: se crea desde el esquema.
                AbrirBase("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Configuracion.mdb").Close()
                ventana = SMS.frmPrincipal.Instance(conexion, disco, procesador, tamaño, idioma)
            Case "ArbolAyuda"
                ' El árbol de ayuda lee sus tablas de parametros.mdb, junto a la base de la empresa.
                AbrirBase("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=parametros.mdb").Close()
                ventana = ArbolAyuda.frmMenuInicio.Instance(conexion, disco, procesador, New UtilidadesNet.RedimensionarNet(conexion, disco, procesador), idioma)
            Case "HistorialClinico" : ventana = HistorialClinico.frmPrincipal.Instance(conexion, disco, procesador, tamaño, idioma, -1)
            Case "Mantenimiento"
                ventana = Mantenimiento.frmPrincipal.Instance(New Utilidades.ConexionBD.ConexionBD(conexion), New Utilidades.Utilidades1(conexion, disco, procesador, "", Application.StartupPath), Nothing)
            Case "ComprobacionesCaja"
                If Not New ComprobacionesCaja.ComprobacionesCaja(conexion, disco, procesador, tamaño, idioma).Comprobar() Then Return
                ventana = ComprobacionesCaja.frmComprobacionesCaja.Instance(conexion, disco, procesador, tamaño, idioma, Nothing)
            Case "ConexionRed" : ventana = ConexionRed.frmPrincipal.Instance(conexion, disco, procesador, idioma)
            Case "Panel1" : ventana = New Panel1.frm_Principal(conexion, disco, procesador, tamaño, idioma)
            Case "Panel1Registro" : ventana = New Panel1.frm_Registro(conexion, disco, procesador, valorAzure, tamaño, idioma)
            Case "ConexionNube"
                ' El acceso a la nube es un diálogo: se cierra al abrirse la conexión (DialogResult OK).
                Using nube As New ConexionNube.frmPresentacionNube("Reparaciones")
                    nube.ShowDialog()
                End Using
                Return
            Case "PrincipalMantenimiento" : ventana = PrincipalMantenimiento.frm_Principal.Instance(conexion, disco, procesador, tamaño, idioma)
            Case "PrincipalMantenimientoTPV" : ventana = PrincipalMantenimiento.frm_PrincipalTPV.Instance(conexion, disco, procesador, tamaño, idioma)
            Case "Configuracion" : ventana = Configuracion.frmPrincipal.Instance(conexion, disco, procesador, idioma)
            Case "ConfiguracionSolver" : ventana = Configuracion.frmPrincipalSolver.Instance(conexion, disco, procesador, idioma)
            Case "ConfiguracionGeneral" : ventana = New Configuracion.frm_Principal(conexion, disco, procesador, tamaño, idioma)
            Case "DatosVeriFactu"
                FacturacionElectronica.Principal.disco_num = disco : FacturacionElectronica.Principal.procesador = procesador
                ventana = New FacturacionElectronicaPV.frmDatosVF(conexion)
            Case "VisorCocina" : ventana = VisorCocina.frmPrincipal.Instance(conexion, disco, procesador, idioma)
            Case "CajaCopas" : ventana = Caja_Copas.frmCaja.Instance(conexion, disco, procesador, idioma)
            Case "AcercaDe" : ventana = AcercaDe.frm_Principal.Instance(conexion, disco, procesador, tamaño, idioma)
            Case "Mascotas" : ventana = Mascotas.frm_Principal.Instance(conexion, disco, procesador, tamaño, idioma)
            Case "Familias" : ventana = Familias.frmMenu.Instance(conexion, disco, procesador, idioma)
            Case "FamiliasFast" : ventana = Familias.frmMenuFast.Instance(conexion, disco, procesador, idioma)
            Case "ProductosElaborados" : ventana = ProductosElaborados.frmPrincipal.Instance(conexion, disco, procesador, idioma)
            Case "FamiliasGenerica" : ventana = Familias.frmGenerica.Instance(conexion, disco, procesador, idioma)
            Case "Reservas" : ventana = Reservas.frmPrincipal.Instance(conexion, disco, procesador, idioma)
            Case "ReservasBuscarCliente" : ventana = Reservas.frmBuscarCliente.Instance(conexion, disco, procesador, idioma)
            Case "ListaPrecios" : ventana = Lista_Precios.frmPrincipal.Instance(conexion, disco, procesador, idioma)
            Case "CodPromociones"
                ' Los avisos de 004, sobre PostgreSQL: la promoción de fin de mes y el aviso de actualización.
                Using pg As New Npgsql.NpgsqlConnection(My.Settings.CadenaConexionPostgres)
                    pg.Open()
                    Using orden As New Npgsql.NpgsqlCommand(IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, "esquema_postgres.sql")), pg)
                        orden.ExecuteNonQuery()
                    End Using
                    Dim promocion As New CodPromociones_PG.ComprobarPromocion(pg, disco, procesador, "")
                    promocion.EsDiaPromocion(Date.Now)
                    If promocion.HayPromocionActiva() Then promocion.MostrarPromocion(Drawing.Point.Empty, Drawing.Size.Empty)
                    Dim actualizacion As New CodPromociones_PG.ComprobarActualizacion(pg, disco, procesador)
                    If actualizacion.EsDiaDeActualizacion() Then actualizacion.MostrarActualizcion(New Drawing.Point(100, 100), New Drawing.Size(502, 212))
                End Using
                Return
            Case "CodigoBarras"
                ' El menú de ayuda de 003 sobre el PostgreSQL de los ajustes, con sus tablas (esquema_postgres.sql).
                Dim pg As New Npgsql.NpgsqlConnection(My.Settings.CadenaConexionPostgres)
                pg.Open()
                Using orden As New Npgsql.NpgsqlCommand(IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, "esquema_postgres.sql")), pg)
                    orden.ExecuteNonQuery()
                End Using
                ventana = CodigoBarras_PG.frmMenuAyuda.Instance(pg, disco, procesador, New CodigoBarras_PG.Redimensionar(pg, disco, procesador), idioma)
            Case "FacturasVeriFactu"
                ' 008: la consulta de facturas VeriFactu sobre el PostgreSQL de los ajustes.
                Dim pg As New Npgsql.NpgsqlConnection(My.Settings.CadenaConexionPostgres)
                pg.Open()
                Using orden As New Npgsql.NpgsqlCommand(IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, "esquema_postgres.sql")), pg)
                    orden.ExecuteNonQuery()
                End Using
                FenlaZa.Principal.disco_num = disco : FenlaZa.Principal.procesador = procesador
                FenlaZa.Principal.tam = New CodigoBarras_PG.Redimensionar(pg, disco, procesador)
                ventana = New FenlaZa.frmConsultaFacturasVF(New CodigoBarras_PG.ConexionBD(pg))
            Case "FacturaVeriFactu"
                ' 008: la factura del número dado (Inicio.exe FacturaVeriFactu N) en el visor de informes.
                Dim pg As New Npgsql.NpgsqlConnection(My.Settings.CadenaConexionPostgres)
                pg.Open()
                Using orden As New Npgsql.NpgsqlCommand(IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, "esquema_postgres.sql")), pg)
                    orden.ExecuteNonQuery()
                End Using
                Dim impresion As New FenlaZa.ImprimirFactura_VF_T(pg, pg, New Drawing.Point(100, 100), New Drawing.Size(400, 40), New CodigoBarras_PG.Colorear(pg, disco, procesador, "FenlaZa"), New CodigoBarras_PG.Redimensionar(pg, disco, procesador), idioma)
                impresion.CrearFactura(If(argumentos.Length > 1, CLng(argumentos(1)), 1))
                ventana = Application.OpenForms(Application.OpenForms.Count - 1)
            Case "AvisoLimite"
                ' 008: el aviso del límite de documentos.
                Dim pg As New Npgsql.NpgsqlConnection(My.Settings.CadenaConexionPostgres)
                pg.Open()
                Using orden As New Npgsql.NpgsqlCommand(IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, "esquema_postgres.sql")), pg)
                    orden.ExecuteNonQuery()
                End Using
                ventana = FenlaZa.frmAvisoLimite.Instance(pg, disco, procesador, New CodigoBarras_PG.Redimensionar(pg, disco, procesador), idioma)
            Case "Stock", "StockInforme"
                ' 009: su estado compartido (StockApp.Support.AppState) toma lo que el arranque ha preparado.
                StockApp.Support.AppState.Connection = conexion
                StockApp.Support.AppState.ListingConnection = New OleDbConnection(My.Settings.CadenaConexion)
                StockApp.Support.AppState.Redimensionar = tamaño
                StockApp.Support.AppState.Folder = disco : StockApp.Support.AppState.FileName = procesador
                StockApp.Support.AppState.Language = idioma
                StockApp.Support.AppState.ProgramName = conexion : StockApp.Support.AppState.ServerName = disco
                StockApp.Support.AppState.DatabaseName = procesador : StockApp.Support.AppState.ConfigName = tamaño
                StockApp.Support.AppState.ConfigKey = ""
                StockApp.Support.AppState.Theme = New Utilidades.Colorear(conexion, disco, procesador, "Stock")
                ventana = If(argumentos(0) = "Stock", New Stock.frmPrincipalTPV(), New Stock.frmGrafico())
            Case "Clinicas" : ventana = Clinicas.frm_PrincipalTPV.Instance(conexion, disco, procesador, tamaño, idioma)
            Case "ControlGastos"
                ' Abre su propia base, GastosCasa.mdb junto al programa: se crea desde el esquema cuando es nueva.
                AbrirBase("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\GastosCasa.mdb").Close()
                ventana = New ControlGastos.frmPrincipal()
            Case "Almacenes"
                ' 051 toma del programa la conexión, el disco y el procesador (colorCabecera, colorPestañas), el tamaño y el idioma.
                Almacenes.cn = conexion : Almacenes.colorCabecera = disco : Almacenes.colorPestañas = procesador
                Almacenes.gs = New UtilidadesNet.RedimensionarNet(conexion, disco, procesador)
                Almacenes.Idioma01 = If(idioma = "esp", "", idioma)
                ventana = New Almacenes.FrmAlmacenBase(Almacenes.TiposVentana.Pedidos, 1024, 768, "Almacén")
            Case "Migracion" : ventana = New Migracion.frmDatos()
            Case "CajaTextil" : ventana = New Caja_Textil.frm_Caja(conexion, disco, procesador, New Utilidades.Colorear(conexion, disco, procesador, "CajaTextil"), tamaño, idioma)
            Case "ListadosEstadisticas"
                ' El informe de 023 (nada crea Listados_Estadisticas): las filas de Informes de su base, Informes.accdb.
                AbrirBase("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=|DataDirectory|\Informes.accdb").Close()
                ventana = New Listados_Estadisticas_Stock_Agenda_Bonos.frmGrafico()
            Case "CajaTpv" : ventana = Caja.frmCajaTpv.Instance(conexion, disco, procesador, idioma)
            Case "Caja" : ventana = New Caja.frm_Caja(conexion, disco, procesador, tamaño, idioma)
            Case "CajaFast"
                ' 061: nada compilado abre su caja (frmCaja y frmCajaTpv sólo traen campos): el arranque abre su cobro, sin
                ' venta abierta (PeriodId -1), con el estado de caja que leen sus ventanas y el primer empleado.
                App.LookupQueries.Connection = New UtilidadesNet.ConexionNet(conexion) : App.LookupQueries.Connection2 = conexion
                App.LookupQueries.Session = disco : App.LookupQueries.ColorScheme = procesador : App.LookupQueries.Language = idioma
                App.LookupQueries.FormResizer = New UtilidadesNet.RedimensionarNet(conexion, disco, procesador)
                App.LookupQueries.var_f = New OleDbConnection(My.Settings.CadenaConexion) : App.LookupQueries.PeriodId = -1
                App.LookupQueries.TotalCalculator = New Caja_Copas.Venta(App.LookupQueries.Connection)
                Dim empleado As New App.LookupQueries.RecordDetails("", "", "", "", "", "")
                Using orden As New OleDbCommand("SELECT cod_empleado, nombre_empleado FROM empleados ORDER BY cod_empleado", conexion), fila = orden.ExecuteReader()
                    If fila.Read() Then empleado = New App.LookupQueries.RecordDetails(fila(0).ToString, fila(1).ToString, "", "", "", "")
                End Using
                ventana = New Caja_Fast.frmCobrar(New Drawing.Point(0, 0), New Drawing.Size(1008, 768), 0, empleado)
            Case Else
                Console.Error.WriteLine("Uso: Inicio.exe PARTE   (EnvioCarta, ServicioCorreos, SMS, ArbolAyuda, HistorialClinico, Mantenimiento, ComprobacionesCaja, ConexionRed, Panel1, Panel1Registro, ConexionNube, PrincipalMantenimiento, PrincipalMantenimientoTPV, Configuracion, ConfiguracionSolver, ConfiguracionGeneral, DatosVeriFactu, VisorCocina, CajaCopas, AcercaDe, Mascotas, Familias, FamiliasFast, ProductosElaborados, FamiliasGenerica, Reservas, ReservasBuscarCliente, ListaPrecios, CodPromociones, CodigoBarras, FacturasVeriFactu, FacturaVeriFactu, AvisoLimite, Stock, Clinicas, ControlGastos, Almacenes, Migracion, CajaTextil, ListadosEstadisticas, CajaTpv, Caja, CajaFast)")
                Return
        End Select
        Try
            ventana.Show()
        Catch ex As Exception
            ' Mono da Shown dentro de Show, antes del bucle de mensajes: su error va al mismo diálogo que el de un manejador.
            Application.OnThreadException(ex)
        End Try
        ' El programa sigue mientras quede abierta alguna de sus ventanas: una parte cierra la suya al abrir otra (011).
        AddHandler Application.Idle, Sub() If Application.OpenForms.Count = 0 Then Application.ExitThread()
        Application.Run()
        conexion.Close()
    End Sub

    Private Sub MostrarError(sender As Object, e As Threading.ThreadExceptionEventArgs)
        Using dialogo As New ThreadExceptionDialog(e.Exception)
            If dialogo.ShowDialog() = DialogResult.Abort Then Application.Exit()
        End Using
    End Sub

    ''' <summary>Abre la base de la cadena, crea desde esquema.sql las tablas que le falten (todas, cuando es nueva) y
    ''' pone las filas de ajustes que aún no tenga (filas_iniciales.sql).</summary>
    Function AbrirBase(cadena As String) As OleDbConnection
        Dim conexion As New OleDbConnection(cadena)
        conexion.Open()
        For Each fichero In {"esquema.sql", "filas_iniciales.sql"}
            Using orden As New OleDbCommand(IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, fichero)), conexion)
                orden.ExecuteNonQuery()
            End Using
        Next
        Return conexion
    End Function
End Module
