Imports Comun

''' <summary>
''' 047_SMS sobre una base nueva: el menú de SMS como lo abre el arranque (conexión, disco, procesador, tamaño, idioma)
''' y la confirmación de un envío masivo que abre la lista de clientes.
''' </summary>
Public Class SMSPruebas

    Private Shared Function Menu() As SMS.frmPrincipal
        Dim conexion = BaseDatosPrueba.NuevaBase()
        Return SMS.frmPrincipal.Instance(conexion, "D", "P", New Utilidades.Redimensionar(conexion, "D", "P"), "esp")
    End Function

    ''' <summary>La conexión del menú: es uno solo, así que es la de la base de la primera prueba que lo creó.</summary>
    Private Shared Function Conexion() As OleDbConnection
        Return CType(GetType(SMS.frmPrincipal).Assembly.GetType("AppGlobals.AppGlobals2").GetField("Connection", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), OleDbConnection)
    End Function

    Private Shared Sub Ejecutar(sql As String, ParamArray valores As Object())
        BaseDatosPrueba.Ejecutar(Conexion(), sql, valores)
    End Sub

    ''' <summary>En la búsqueda de clientes de 047 elige al de ese apellido y acepta (sin apellido, cancela).</summary>
    Private Shared Sub ElegirCliente(apellido As String)
        Dialogos.AlAbrirse(
            Sub(busqueda)
                Dim rejilla = busqueda.Controls.OfType(Of DataGridView).Single()
                If apellido = "" Then Dialogos.Pulsar(busqueda, "Cancelar") : Return
                rejilla.CurrentCell = rejilla.Rows.Cast(Of DataGridViewRow).Single(Function(f) f.Cells("Apellido1A").Value.ToString() = apellido).Cells(0)
                Dialogos.Pulsar(busqueda, "Aceptar")
            End Sub, "Clientes")
    End Sub

    ''' <summary>Dos clientes (1 García, 2 López) en cada tabla de clientes y sus mensajes: 1 y 3 de García, 2 de López sin
    ''' destinatario, 4 fuera de las fechas de los listados.</summary>
    Private Shared Sub Sembrar()
        For Each tabla In {"Clientes", "Mensajes", "F_WEB_CLTES_DDP", "F_WEB_Bonos", "T_Datos", "Seguimiento_Clientes", "SeguimientoClientes_PromosClientes", "Albaranes"}
            Ejecutar("DELETE FROM " & tabla)
        Next
        Ejecutar("INSERT INTO Clientes (Codbarras, Apellido1A, NombreCli, TelefonoMovil) VALUES (1, 'García', 'Ana', '600111222'), (2, 'López', 'Luis', '600333444')")
        Ejecutar("INSERT INTO Mensajes (id, Fecha, Hora, Destinatario, telefono, Mensaje, Estado, contrato) VALUES (1, '2026-12-05', '10:00', 'Ana', '6001', 'a', '2', 1), (2, '2026-12-10', '11:00', '', '6003', 'b', '4', 2), (3, '2026-12-12', '12:00', 'Ana', '6001', 'c', '5', 1), (4, '2026-11-01', '9:00', 'Luis', '6003', 'd', '2', 2)")
        Ejecutar("INSERT INTO F_WEB_CLTES_DDP (clnt_codi, clnt_nomb, telefono1) VALUES (1, 'Ana García', '600111222'), (2, 'Luis López', '600333444')")
        Ejecutar("INSERT INTO Seguimiento_Clientes (clientId, Código_Postal, nombre, telefono1) VALUES (1, '46001', 'Ana', '600111222'), (2, '28001', 'Luis', '600333444')")
        Ejecutar("INSERT INTO SeguimientoClientes_PromosClientes (clientId) VALUES (1), (2)")
        Ejecutar("INSERT INTO T_Datos (lenguaje) VALUES (NULL)")
    End Sub

    <Fact>
    Public Sub ElMenuSeCreaConSusBotones()
        Dim principal = Menu()
        Assert.Equal("Envío individual", Dialogos.Control(Of Button)(principal, "cmdEnvioIndividual").Text)
        Assert.Equal("Citas", Dialogos.Control(Of Button)(principal, "cmdCitas").Text)
    End Sub

    <Fact>
    Public Sub ConfirmarUnEnvioMasivoDevuelveOk()
        Menu()
        Using confirmacion As New SMS.frmConfirmarEnvio(New Point(0, 0), New Size(600, 400), 3)
            Dialogos.Pulsar(confirmacion, "cmdAceptar_Click")
            Assert.Equal(DialogResult.OK, confirmacion.DialogResult)
        End Using
    End Sub

    <Fact>
    Public Sub ElEnvioIndividualLlegaALaPasarelaQueNoEstaPagada()
        Dim pasarela As New PasarelaSms.PasarelaSms(Path.Combine(Path.GetTempPath(), "sms-" & Guid.NewGuid().ToString("N")))
        pasarela.Iniciar()
        Try
            Menu()
            Using envio As New SMS.frmEnvioIndividual(New Point(0, 0), New Size(800, 600))
                Dialogos.Control(Of TextBox)(envio, "txtRemitente").Text = "Tienda"
                Dim telefono = Dialogos.Control(Of TextBox)(envio, "txtTelefono")
                Dim mensaje = Dialogos.Control(Of TextBox)(envio, "txtMensaje")
                Assert.False(telefono.Bounds.IntersectsWith(mensaje.Bounds), "El mensaje tapa el teléfono")
                telefono.Text = "600111222"
                mensaje.Text = "Hola"
                ' El registro del envío que sigue a la respuesta lee su SQL de los textos ocultos y falla.
                Assert.ThrowsAny(Of Exception)(Sub() envio.GetType().GetMethod("enviarSMS", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(envio, Nothing))
                Assert.Contains("agotado", Dialogos.Control(Of Label)(envio, "lblMensajeEnvio").Text)
            End Using
            Dim recibido = Assert.Single(pasarela.Recibidos())
            Assert.Contains("operacion=enviarPostRemoto", recibido)
            Assert.Contains("600111222", recibido)
        Finally
            pasarela.Detener()
        End Try
    End Sub

    ''' <summary>El alta del remitente muestra la empresa guardada (la clave empresaRemitente de SMS_DATOSDINAMICOS).</summary>
    <Fact>
    Public Sub ElAltaMuestraLaEmpresaGuardada()
        Menu()
        Ejecutar("DELETE FROM SMS_DATOSDINAMICOS")
        Ejecutar("INSERT INTO SMS_DATOSDINAMICOS (clave, valor) VALUES ('claveEnvio', 'x'), ('empresaRemitente', 'Peluquería Ana')")
        Using alta As New SMS.frmAlta(New Point(0, 0), New Size(800, 600))
            alta.Show()
            Assert.Equal("Peluquería Ana", Dialogos.Control(Of TextBox)(alta, "txtEmpresa").Text)
        End Using
    End Sub

    ''' <summary>El alta muestra un botón por cada país de SMS_RELACIONPAISES, con su nombre.</summary>
    <Fact>
    Public Sub ElAltaMuestraLosPaises()
        Menu()
        Ejecutar("DELETE FROM SMS_RELACIONPAISES")
        Ejecutar("INSERT INTO SMS_RELACIONPAISES (PAIS_CODIGOPAIS, PAIS_NOMBRE, PAIS_PREFIJOPAIS, PAIS_ORDEN) VALUES ('ES', 'España', '34', 1)")
        Using alta As New SMS.frmAlta(New Point(0, 0), New Size(800, 600))
            alta.Show()
            Assert.Contains("España", Textos(Dialogos.Control(Of Control)(alta, "panelPais")))
        End Using
    End Sub

    Private Shared Function Textos(control As Control) As List(Of String)
        Dim lista As New List(Of String) From {control.Text}
        For Each hijo As Control In control.Controls
            lista.AddRange(Textos(hijo))
        Next
        Return lista
    End Function

    ''' <summary>el nuevo remitente y su teléfono se graban en Remitente (Lon, la longitud del teléfono).</summary>
    <Fact>
    Public Sub CambiarElRemitenteLoGraba()
        Menu()
        Dim conexion = SMSPruebas.Conexion()
        BaseDatosPrueba.Ejecutar(conexion, "DELETE FROM Remitente")
        BaseDatosPrueba.Ejecutar(conexion, "INSERT INTO Remitente (Display, Address) VALUES ('Viejo', '600000000')")
        Dim cambio = SMS.frmCambioRemitente.Instance(New Point(0, 0), New Size(600, 400))
        Dialogos.Control(Of TextBox)(cambio, "txtNuevoRemitente").Text = "O'Neil"
        Dialogos.Control(Of TextBox)(cambio, "txtTelefono").Text = "612345678"
        Dialogos.Pulsar(cambio, "cmdAceptar_Click")
        Assert.Equal("O'Neil|9|612345678", BaseDatosPrueba.Valor(conexion, "SELECT Display || '|' || Lon || '|' || Address FROM Remitente"))
    End Sub

    ''' <summary>el cambio muestra en su cuadro el teléfono guardado (Address); aceptar sin tocarlo lo deja igual.</summary>
    <Fact>
    Public Sub AceptarSinTocarElTeléfonoLoConserva()
        Menu()
        Dim conexion = SMSPruebas.Conexion()
        BaseDatosPrueba.Ejecutar(conexion, "DELETE FROM Remitente")
        BaseDatosPrueba.Ejecutar(conexion, "INSERT INTO Remitente (Display, Address, Nombre) VALUES ('Viejo', '600000000', 'Tienda')")
        Dim cambio = SMS.frmCambioRemitente.Instance(New Point(0, 0), New Size(600, 400))
        cambio.Show()
        Dialogos.Control(Of TextBox)(cambio, "txtNuevoRemitente").Text = "Nuevo"
        Dialogos.Pulsar(cambio, "cmdAceptar_Click")
        Assert.Equal("Nuevo|9|600000000", BaseDatosPrueba.Valor(conexion, "SELECT Display || '|' || Lon || '|' || Address FROM Remitente"))
    End Sub

    ''' <summary>Buscar lista los clientes de 047 y el elegido vuelve a la ventana del envío; Cancelar la deja sin cliente.</summary>
    <Fact>
    Public Sub BuscarDevuelveElClienteElegido()
        Menu()
        Sembrar()
        Using envio As New SMS.frmEnvioIndividual(New Point(0, 0), New Size(800, 600))
            ElegirCliente("")
            Dialogos.Pulsar(envio, "cmdBuscarCliente_Click")
            Assert.Equal("", Dialogos.Control(Of TextBox)(envio, "txtTelefono").Text)
            ElegirCliente("López")
            Dialogos.Pulsar(envio, "cmdBuscarCliente_Click")
            Assert.Equal("600333444", Dialogos.Control(Of TextBox)(envio, "txtTelefono").Text)
            Assert.Equal("López, Luis", Dialogos.Control(Of Label)(envio, "lblNomCliente").Text)
        End Using
    End Sub

    ''' <summary>el envío abierto para un cliente con un mensaje trae su teléfono y el mensaje; en el mensaje, la tecla
    ''' de borrar borra.</summary>
    <Fact>
    Public Sub ElEnvioParaUnClienteTraeSuMensaje()
        Menu()
        Sembrar()
        Using envio As New SMS.frmEnvioIndividual(New Point(0, 0), New Size(800, 600), 2, "Su cita es mañana")
            envio.Show()
            Assert.Equal("600333444", Dialogos.Control(Of TextBox)(envio, "txtTelefono").Text)
            Assert.Equal("Su cita es mañana", Dialogos.Control(Of TextBox)(envio, "txtMensaje").Text)
            Dim borrar As New KeyPressEventArgs(ChrW(Keys.Back))
            Dialogos.Pulsar(envio, "txtMensaje_KeyPress", borrar)
            Assert.Equal(ChrW(Keys.Back), borrar.KeyChar)
        End Using
    End Sub

    ''' <summary>Las filas (id, destinatario, estado) del listado que abre ese botón de Informes, del 1 al 19/12/2026.</summary>
    Private Shared Function Listado(boton As String) As String()
        Using informes As New SMS.frmInformes(New Point(0, 0), New Size(800, 600))
            Dialogos.Pulsar(informes, boton)
        End Using
        Dim listados = Application.OpenForms.OfType(Of SMS.frmListados)().Single()
        Try
            Dialogos.Control(Of MonthCalendar)(listados, "mcDesde").SetDate(New Date(2026, 12, 1))
            Dialogos.Control(Of MonthCalendar)(listados, "mcHasta").SetDate(New Date(2026, 12, 19))
            Dialogos.Pulsar(listados, "cmdContinuar_Click")
            Return Dialogos.Control(Of DataGridView)(listados, "gridInformes").Rows.Cast(Of DataGridViewRow).Select(Function(f) CStr(f.Cells("id").Value & " " & f.Cells("destinatario").Value & " " & f.Cells("estado").Value)).ToArray()
        Finally
            listados.Close()
        End Try
    End Function

    ''' <summary>el histórico muestra los mensajes entre las fechas, con el texto del estado y "Desconocido" sin
    ''' destinatario; los envíos por cliente, los del cliente elegido en la búsqueda.</summary>
    <Fact>
    Public Sub LosListadosMuestranSusMensajes()
        Menu()
        Sembrar()
        Assert.Equal({"1 Ana Enviado", "2 Desconocido No_enviado", "3 Ana Recibido"}, Listado("cmdHistEnvios_Click"))
        ElegirCliente("García")
        Assert.Equal({"1 Ana Enviado", "3 Ana Recibido"}, Listado("cmdEnviosXCliente_Click"))
    End Sub

    ''' <summary>los listados incluyen los mensajes de los dos días elegidos.</summary>
    <Fact>
    Public Sub LosListadosIncluyenLosDíasElegidos()
        Menu()
        Sembrar()
        Ejecutar("INSERT INTO Mensajes (id, Fecha, Hora, Destinatario, telefono, Mensaje, Estado, contrato) VALUES (5, ?, '8:00', 'Luis', '6003', 'e', '2', 2), (6, ?, '20:00', 'Luis', '6003', 'f', '5', 2)", New Date(2026, 12, 1), New Date(2026, 12, 19))
        Assert.Equal({"1 Ana Enviado", "2 Desconocido No_enviado", "3 Ana Recibido", "5 Luis Enviado", "6 Luis Recibido"}, Listado("cmdHistEnvios_Click"))
        Assert.Equal({"1 Ana Enviado", "2 Desconocido No_enviado", "3 Ana Recibido", "5 Luis Enviado", "6 Luis Recibido"}, Listado("cmdFallidos_Click"))
        ElegirCliente("López")
        Assert.Equal({"2 Desconocido No_enviado", "5 Luis Enviado", "6 Luis Recibido"}, Listado("cmdEnviosXCliente_Click"))
    End Sub

    ''' <summary>la gráfica de envíos, para el año elegido, muestra una fila por mes con los envíos de ese año.</summary>
    <Fact>
    Public Sub LaGraficaCuentaLosEnviosDelAño()
        Menu()
        Using configuracion As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Configuracion.mdb")
            configuracion.Open()
            BaseDatosPrueba.Ejecutar(configuracion, BaseDatosPrueba.Esquema())
            ' Lo de un gráfico anterior se borra antes de contar (DELETE * de Access).
            BaseDatosPrueba.Ejecutar(configuracion, "INSERT INTO [Consultas estadísticas] (Mes, [Número de sms], titulo) VALUES ('ene.', 5, 'Anterior')")
        End Using
        Ejecutar("DELETE FROM Envios")
        Ejecutar("INSERT INTO Envios (fechaHora) VALUES ('2025-03-04 10:00:00'), ('2025-03-20 10:00:00'), ('2025-07-01 10:00:00'), ('2024-03-01 10:00:00')")
        Dialogos.AlAbrirse(
            Sub(año)
                Dialogos.Control(Of ComboBox)(año, "ComboBox1").Text = "2025"
                Dialogos.Pulsar(año, "cmdAceptar_Click")
            End Sub, "frmSelAño")
        Using informes As New SMS.frmInformes(New Point(0, 0), New Size(800, 600))
            Dialogos.Pulsar(informes, "cmdGrafica_Click")
        End Using
        Dim grafico = Application.OpenForms.OfType(Of SMS.frmGrafico)().Single()
        Dim filas = grafico.Controls(0).Controls.OfType(Of DataGridView).Single().Rows.Cast(Of DataGridViewRow).Select(Function(f) CStr(f.Cells("Mes").Value & " " & f.Cells("Número de sms").Value)).ToArray()
        grafico.Close()
        Assert.Equal(12, filas.Length)
        Assert.Equal({MonthName(3, True) & " 2", MonthName(7, True) & " 1"}, filas.Where(Function(f) Not f.EndsWith(" 0")))
    End Sub

    ''' <summary>La columna de las filas de la lista de clientes que abre ese botón (Nothing si no se abre).</summary>
    Private Shared Function ListaClientes(ventana As Form, boton As String, columna As String) As String()
        Dim filas As String() = Nothing
        Dim temporizador = Dialogos.AlAbrirse(
            Sub(lista)
                filas = Dialogos.Control(Of DataGridView)(lista, "gridClientes").Rows.Cast(Of DataGridViewRow).Select(Function(f) CStr(f.Cells(columna).Value)).ToArray()
                lista.Close()
            End Sub, "frmListaClientesPromos")
        Try
            Dialogos.Pulsar(ventana, boton)
        Finally
            temporizador.Stop()
        End Try
        Return filas
    End Function

    ''' <summary>Deudas, Genéricos y Bonos que caducan abren la lista de clientes con los suyos.</summary>
    <Fact>
    Public Sub LasListasDelMenuMuestranSusClientes()
        Dim principal = Menu()
        Sembrar()
        Ejecutar("INSERT INTO F_WEB_Bonos (clnt_codi, FECH_CADU, Activo) VALUES (1, ?, True), (2, ?, True), (2, ?, True)", Date.Today.AddDays(-10), Date.Today.AddDays(-10), Date.Today.AddDays(200))
        Assert.Equal({"600111222", "600333444"}, ListaClientes(principal, "cmdDeudas_Click", "telefono"))
        Assert.Equal({"Ana García", "Luis López"}, ListaClientes(principal, "cmdGenericos_Click", "clnt_nomb"))
        ' Luis tiene otro bono que dura más de 90 días: F_RMDM_Ult_Dias lo da para esa fecha y la lista lo deja fuera.
        Assert.Equal({"Ana García"}, ListaClientes(principal, "cmdCadBonos_Click", "CLNT_NOMB"))
    End Sub

    ''' <summary>las búsquedas de Promociones (todos, código postal, importe del último año) listan sus clientes; un
    ''' código postal de menos de 5 dígitos no se busca.</summary>
    <Fact>
    Public Sub LasPromocionesListanSusClientes()
        Menu()
        Sembrar()
        Ejecutar("INSERT INTO Albaranes (clientId, FechaAlbaran, totalPedido) VALUES (1, ?, 150), (2, ?, 40)", Date.Today.AddMonths(-2), Date.Today.AddMonths(-2))
        Using promociones As New SMS.frmPromociones()
            promociones.Show()
            Assert.Equal({"Ana", "Luis"}, ListaClientes(promociones, "btnOKTodos_Click", "nombre"))
            Dialogos.Control(Of TextBox)(promociones, "txtCodPostal").Text = "460"
            Dim aviso = ""
            Dialogos.AlAbrirse(
                Sub(mensaje)
                    aviso = mensaje.Text
                    mensaje.Close()
                End Sub, "MessageBoxForm")
            Assert.Null(ListaClientes(promociones, "btnOKCodPostal_Click", "nombre"))
            Assert.Equal("Sólo puede escribir números", aviso)
            Dialogos.Control(Of TextBox)(promociones, "txtCodPostal").Text = "46001"
            Assert.Equal({"Ana"}, ListaClientes(promociones, "btnOKCodPostal_Click", "nombre"))
            Dialogos.Control(Of TextBox)(promociones, "txtConsumoDesde").Text = "100"
            Dialogos.Control(Of TextBox)(promociones, "txtConsumoHasta").Text = "200"
            Assert.Equal({"Ana"}, ListaClientes(promociones, "btnOKConsumo_Click", "nombre"))
        End Using
    End Sub

    ''' <summary>Visitas lista los clientes con ese número de visitas o más en el último mes; los importes se
    ''' escriben con coma decimal.</summary>
    <Fact>
    Public Sub VisitasEImportesConDecimalesListanSusClientes()
        Menu()
        Sembrar()
        Ejecutar("DELETE FROM Seguimiento_Actividades")
        Ejecutar("INSERT INTO Seguimiento_Actividades (clientId, fecha) VALUES (1, ?), (1, ?), (1, ?), (2, ?), (2, ?), (2, ?)", Date.Today.AddDays(-3), Date.Today.AddDays(-5), Date.Today.AddDays(-9), Date.Today.AddDays(-3), Date.Today.AddMonths(-2), Date.Today.AddMonths(-3))
        Ejecutar("INSERT INTO Albaranes (clientId, FechaAlbaran, totalPedido) VALUES (1, ?, 120.5), (2, ?, 120.4)", Date.Today.AddMonths(-2), Date.Today.AddMonths(-2))
        Using promociones As New SMS.frmPromociones()
            promociones.Show()
            Dialogos.Control(Of TextBox)(promociones, "txtVisitas").Text = "3"
            Assert.Equal({"Ana"}, ListaClientes(promociones, "btnOKVisitas_Click", "nombre"))
            Dialogos.Control(Of TextBox)(promociones, "txtCompras").Text = "120,5"
            Assert.Equal({"Ana"}, ListaClientes(promociones, "btnOKCompras_Click", "nombre"))
            Dialogos.Control(Of TextBox)(promociones, "txtConsumoDesde").Text = "120,5"
            Dialogos.Control(Of TextBox)(promociones, "txtConsumoHasta").Text = "200"
            Assert.Equal({"Ana"}, ListaClientes(promociones, "btnOKConsumo_Click", "nombre"))
        End Using
    End Sub

    ''' <summary>Citas se crea y cambia de tamaño (su cambio de tamaño ya no se llama a sí mismo sin fin); al cargarse
    ''' lee sus créditos con SQL oculto y no pasa de ahí.</summary>
    <Fact>
    Public Sub CitasCambiaDeTamaño()
        Menu()
        Using citas As New SMS.frmCitas()
            citas.Size = New Size(900, 600)
            Assert.Equal(New Size(900, 600), citas.Size)
        End Using
    End Sub
End Class
