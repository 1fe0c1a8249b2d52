' Lo que los trozos de frm_Caja usan: su diseño (Disposicion), el estado que le da el
' constructor, las opciones del programa que la abre y los métodos que llama. Las cadenas y números de
' ObtenerCadena y ObtenerConfiguracionRegistro están ocultos y no se suministran ("" y 0).
Imports UtilidadesNet

Partial Public Class frm_Caja

    ' Lo que el constructor guarda.
    Private cnnBD As OleDbConnection
    Private ConexBD As Utilidades.ConexionBD
    Private RutaDisco As String = ""
    Private NombreProc As String = ""
    Private NombreBD As String = ""
    Private RutaCompleta As String = ""
    Private IdiomaTraduccion As String = ""
    Private objRedimensionar As Utilidades.Redimensionar
    Private objVenta As Venta
    Private conexInformes As OleDbConnection

    ' Opciones de la caja que pone el programa que la abre: sus valores están en los ajustes ocultos de la caja y no se
    ' suministran (empiezan con el valor por defecto de su tipo); los decimales son los de la configuración regional.
    Private EmpresaActual As Integer
    Private Sucursal As Integer
    Private MONEDA_DECIMALES As Integer
    Private codigoCliente As String = "#"     ' el hueco del texto de Ventas activas que deja ConfiguraBotones
    Private FORMSDEVENTAS As Integer
    Private ModuloTactil As Boolean
    Private ModuloTactil_Panel As String = ""
    Private ModuloTactil_MSGTamBoton As String = ""
    Private LISTACAJAS As String = ""
    Private AGENDA As String = ""
    Private ENTRADASENCAJA As String = ""
    Private ENTRADASENCAJASERVICIOS As String = ""
    Private ENTRADASENCAJACREACION As String = ""
    Private CAJASVALORINICIAL As Boolean
    Private NOIMPORTAR As String = ""
    Private AGENDA_BOTONAYUDAHTML As Boolean
    Private BOTONAYUDA As Boolean
    Private VistaAparcados As Boolean
    Private VENTAMULTITPV As Integer
    Private VENTAMULTITPV_NUMERO As Integer
    Private NUEVATARJETAREGALO As Boolean
    Private datosVenta As Boolean
    Private CAMBIAFECHA As Boolean
    Private CAJAANCHODIF As Integer
    Private CAJATALLAJE As Boolean
    Private FECHAVENTA As Boolean
    Private FECHAVENTABLOQUEADA As Boolean
    Private LICENCIAPROF As Integer
    Private AgendaPDF As String = ""
    Private APAY As String = ""
    Private UsaTicketbai As Boolean
    Private UsaFacturaElectronica As Boolean
    Private UsaVisor As Boolean
    Private PuertoVisor As String = ""
    Private PerfilUsuario As String = ""
    Private BaseDeDatosLocal As Boolean
    Private BaseDeDatosMysql As Boolean
    Private NombreServidor As String = ""
    Private NombreBaseDatos As String = ""
    Private UsuarioBaseDatos As String = ""
    Private PasswordBaseDatos As String = ""
    Private playSound As Boolean
    Private tarjeta_precio As Double
    Private VentaModificar As Object
    Private NroVenta As Long
    Private g_blnMantenerProporcionAjusteForm As Boolean
    Private pintAltoInicial As Double
    Private pintAnchoInicial As Double

    Private ut As New MensajesCaja
    Private objVisor As New Visor.utVisor
    Private g_Usuario As New UsuarioCaja

    ' Lo que pasa a la configuración regional: la conexión, el disco, el procesador, el Redimensionar (que abre también
    ' la ayuda) y el idioma de la caja.
    Private ReadOnly Property ayu As Utilidades.Redimensionar
        Get
            Return New Utilidades.Redimensionar(cnnBD, RutaDisco, NombreProc)
        End Get
    End Property
    Private ReadOnly Property pfTP As OleDbConnection
        Get
            Return cnnBD
        End Get
    End Property
    Private ReadOnly Property nuevoPadre As String
        Get
            Return RutaDisco
        End Get
    End Property
    Private ReadOnly Property utilidadTP As String
        Get
            Return NombreProc
        End Get
    End Property
    Private ReadOnly Property conColores As String
        Get
            Return IdiomaTraduccion
        End Get
    End Property

    ' Colores que lee colorearBotones.
    Private colorZoom1, colorZoom2, colorZoom3, colorZoom4, Color_Letra_Boton, ColorBoton, ColorFoco, ColorPanelFoco, ColorTransparente As Color

    ' Se leen bajo estos nombres lo que se guarda en objcolorear, objUtilidades y objRedimensionar.
    Private ReadOnly Property Colorear As Utilidades.Colorear
        Get
            Return objcolorear
        End Get
    End Property
    Private ReadOnly Property AjusteForm As Utilidades.Redimensionar
        Get
            Return objRedimensionar
        End Get
    End Property
    Private ReadOnly Property dbINTRA As Venta
        Get
            Return objVenta
        End Get
    End Property
    Private ReadOnly Property _conexion As Utilidades.ConexionBD
        Get
            Return ConexBD
        End Get
    End Property
    Private ReadOnly Property g_dtbConexion As OleDbConnection
        Get
            Return cnnBD
        End Get
    End Property
    Private ReadOnly Property g_dtbConexionVentas As Utilidades.ConexionBD
        Get
            Return ConexBD
        End Get
    End Property

    ''' <summary>Cadenas ocultas de la caja: no se suministran.</summary>
    Private Function ObtenerCadena(ByVal desplazamiento As Integer) As String
        Return ""
    End Function

    ''' <summary>Números ocultos de la caja (opciones, estilos de aviso, teclas): no se suministran.</summary>
    Private Function ObtenerConfiguracionRegistro(ByVal desplazamiento As Integer) As Integer
        Return 0
    End Function

    Private Sub InitializeComponent()
        Disposicion.CrearControles(Me, components)
    End Sub

    ''' <summary>Crea los controles, colorea y ajusta la ventana al tamaño de la pantalla.</summary>
    Private Sub lanzarPrincipal()
        InitializeComponent()
        DisponerCaja()
        colorPantalla = objcolorear
        objcolorear.ColorearFormulario(Me)
        If objRedimensionar IsNot Nothing Then
            Dim ancho, alto As Double
            objRedimensionar.ObtenerDimensiones(ancho, alto)
            objRedimensionar.CambiarTamaño(Me, Me.Width, Me.Height, ancho, alto, False)
        End If
        pintAltoInicial = Me.Width
        pintAnchoInicial = Me.Height
        instancia = Me
        ' La caja es el programa que abre sus diálogos: les da su conexión, disco, procesador, tamaño e idioma.
        VariablesCaja.Iniciar(cnnBD, RutaDisco, NombreProc, objRedimensionar, IdiomaTraduccion)
        ' Las ventanas de 059 que abre (opciones, abono, última venta, aviso de TicketBAI) leen lo mismo del estado de su
        ' caja (Billing.GlobalState): se lo da como lo hace la caja textil al abrirse.
        Billing.GlobalState.Connection = cnnBD
        Billing.GlobalState.Connection2 = ConexBD
        Billing.GlobalState.DocumentSeries = RutaDisco
        Billing.GlobalState.DocumentNumber = NombreProc
        Billing.GlobalState.Resizer = objRedimensionar
        Billing.GlobalState.ReceiptType = IdiomaTraduccion
    End Sub

    ''' <summary>Las ventas abiertas, sobre dos tercios de la caja: la elegida pasa a la pantalla.</summary>
    Private Sub cmd_VentasActivas_Click(sender As Object, e As EventArgs) Handles cmd_VentasActivas.Click
        Dim ventas As New frmVentasActivas(New Point(Left + 40, Top + 40), New Size(Width * 2 \ 3, Height * 2 \ 3), lbl_Empleado.Tag)
        If ventas.ShowDialog() = DialogResult.OK Then
            LimpiarPantalla()
            MostrarVenta(ventas.Valor)
        End If
    End Sub

    ''' <summary>La conexión de informes: datos\Datos.mdb junto al programa (se crea sin abrir).</summary>
    Private Sub AbroConexionInformes()
        conexInformes = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Data Source=" & Application.StartupPath & "\datos\Datos.mdb")
        VariablesCaja.conexInf = conexInformes
    End Sub

    ''' <summary>El nombre del fichero de la base, sin extensión y en mayúsculas.</summary>
    Private Function obtenerNombreBD() As String
        Return UCase(Split(IO.Path.GetFileName(cnnBD.DataSource), ".")(0))
    End Function

    ''' <summary>Disco y carpeta de la caja, de la fila CAJA de Configuracion en datos\Datos.mdb.</summary>
    Private Sub ObtenerRutas(ByRef disco As String, ByRef procesador As String)
        disco = "" : procesador = ""
        Dim conex As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Data Source=" & Application.StartupPath & "\datos\Datos.mdb")
        conex.Open()
        Dim lector As DataTableReader = New ConexionNet(conex).ConsultaBD_DataTableReader("SELECT * FROM Configuracion WHERE Motor='CAJA'")
        If lector.Read Then
            disco = lector("Disco")
            procesador = lector("Procesador")
        End If
        conex.Close()
    End Sub

    ''' <summary>Para el reloj y suelta la conexión de informes; se puede llamar dos veces.</summary>
    Private Sub LiberarRecursos()
        If tmrHora IsNot Nothing Then tmrHora.Enabled = False
        If conexInformes IsNot Nothing Then conexInformes.Dispose()
    End Sub

    Private Function HayConexionInternet() As Boolean
        Return Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable()
    End Function

    ''' <summary>Las formas de venta de la caja: la venta en caja.</summary>
    Private Function NumFormasdeVentas(ByVal empresa As Integer) As Integer
        Return 1
    End Function

    Private Sub CrearTipoCambio(ByVal empresa As Integer)
    End Sub

    ''' <summary>Los decimales de los importes: los de la configuración regional (043, la bandera de la caja).</summary>
    Private Sub CrearParametros(ByVal empresa As Integer, ByVal sucursal As Integer)
        Dim lector As DataTableReader = ConexBD.ConsultaBD_DataTableReader("SELECT Decimales FROM ConfiguracionRegional")
        If lector.Read AndAlso Not IsDBNull(lector("Decimales")) Then MONEDA_DECIMALES = CInt(lector("Decimales"))
        lector.Close()
        VariablesCaja.decimalesMostrar = MONEDA_DECIMALES
        Billing.GlobalState.DecimalPlaces = MONEDA_DECIMALES
    End Sub

    Private Sub ConfigurarTeclas()
    End Sub

    Private Sub ConfiguraBotones()
        cmd_VentasActivas.Text = "Ventas activas (" & codigoCliente & ")"
    End Sub

    Private Sub PonerTextoTecla(ByVal boton As Button, ByVal tecla As Keys)
        boton.Text = boton.Text & " (" & tecla.ToString & ")"
    End Sub

    Private Sub DameConfiguracionPantalla(ByVal marco As Control)
    End Sub

    Private Sub LimpiarPantalla()
        txtnomCliente.Text = "" : txtnomCliente.Tag = Nothing
        CajaText_Pago.Text = FormatNumber(0, MONEDA_DECIMALES)
    End Sub

    ''' <summary>La venta abierta elegida pasa a la caja sin las líneas de antes: su número, su cliente y su importe
    ''' (MovimAbiertos no guarda sus líneas).</summary>
    Private Sub MostrarVenta(ByVal venta As Object)
        grid_Detalles.Rows.Clear()
        lineaVenta = 0
        Dim lector As DataTableReader = ConexBD.ConsultaBD_DataTableReader("SELECT NumVenta, Nombre, baseImp FROM MovimAbiertos WHERE NumVenta = ?", venta)
        If lector.Read Then
            NroVenta = CLng(lector("NumVenta"))
            txtnomCliente.Text = lector("Nombre") & ""
            CajaText_Pago.Tag = Num(lector("baseImp"))
            CajaText_Pago.Text = FormatNumber(CajaText_Pago.Tag, MONEDA_DECIMALES)
        End If
        lector.Close()
    End Sub

    Private Sub HayTarjetaRegalo(ByVal empleado As Object, ByRef precio As Double)
    End Sub

    Private Sub ModificarVentaCerrada()
        frModificandoCerrada.Visible = True
        tmrModificarVenta.Start()
    End Sub

    Private Sub LimpiarProcesoCobro(ByVal boton As Button, ByVal margen As Integer)
        frModificandoCerrada.Visible = False
        tmrModificarVenta.Stop()
        LimpiarPantalla()
    End Sub

    Private Sub ProcesoSeleccionarCliente(ByVal cliente As Object)
        If cliente IsNot Nothing Then AsignarClienteAlTicket(cliente.ToString)
    End Sub

    Private Function ObtenerEmpleadoVenta(ByVal cedula As Boolean) As List(Of Object)
        Return New List(Of Object) From {lbl_Empleado.Tag}
    End Function

    ''' <summary>Nombre del cliente por su código (CLIENTES).</summary>
    Private Function ObtenerNombreClienteXCodigo(ByVal bd As Utilidades.ConexionBD, ByVal codigo As String) As String
        Dim comando As New OleDbCommand("SELECT nombre FROM Clientes WHERE CODIGO = ?", bd._conexion)
        comando.Parameters.AddWithValue("Codigo", codigo)
        Dim valor As Object = comando.ExecuteScalar()
        Return If(valor Is Nothing OrElse IsDBNull(valor), "", valor.ToString)
    End Function

    ''' <summary>El cliente del ticket: su deuda se avisa y su consumo se carga enseguida (tmrHistorialConsumo).</summary>
    Private Sub AsignarClienteAlTicket(ByVal codigo As String)
        txtnomCliente.Tag = codigo
        AvisarDeuda(codigo)
        tmrHistorialConsumo.Start()
    End Sub

    Private Sub CargarComboEmpleado()
    End Sub

    ''' <summary>El número de la venta nueva: el siguiente al de las ventas que la caja ha grabado (facturas_cabecera).</summary>
    Private Function DevolverNumVenta(ByVal bd As Utilidades.ConexionBD) As Long
        Dim lector As DataTableReader = bd.ConsultaBD_DataTableReader("SELECT MAX(Cab_NumVenta) FROM facturas_cabecera")
        If lector.Read AndAlso Not IsDBNull(lector(0)) Then DevolverNumVenta = CLng(lector(0))
        lector.Close()
        Return DevolverNumVenta + 1
    End Function

    Private Sub AplicarIdioma()
        If IdiomaTraduccion <> "" AndAlso IdiomaTraduccion <> "SPANISH" Then Call New Utilidades.Idiomas().TraducirFormulario(cnnBD, Me)
    End Sub
End Class

''' <summary>Los avisos de la caja táctil.</summary>
Friend Class MensajesCaja
    Friend Function MostrarTexto(ByVal titulo As String, ByVal texto As String) As Boolean
        MsgBox(texto, MsgBoxStyle.Information, titulo)
        Return True
    End Function
End Class

''' <summary>El usuario de la caja: su modo vacío deja los textos del diseño.</summary>
Friend Class UsuarioCaja
    Friend Mode As String = ""
End Class

Friend Class ConfVenta
    Friend Shared Cedula As Boolean
End Class

Friend Class Teclas
    Friend Const FSERVICIOS As Keys = Keys.F2
End Class

Friend Class Totales
    Friend Const Margen As Integer = 0
End Class

Friend Class VariablesGlobales
    Friend Shared criterio As String = ""
End Class

''' <summary>Los bonos del paciente: el servicio de bonos no está en el repositorio, así que no hay bono activo.</summary>
Friend Class Comunicacion
    Friend Shared configuracion As Object
    Friend Class ConsultaTools
        Friend Shared Function BonoActivo(ByVal configuracion As Object, ByVal nif As String, ByVal cliente As Long, ByVal criterio As String,
                                          ByRef codigo As Long, ByRef cantidad As Integer, ByRef numLinea As Integer) As Boolean
            Return False
        End Function
    End Class
End Class

Namespace Buscar
    ''' <summary>Busca un cliente por su código y devuelve "código@correo" ("" si no se elige ninguno).</summary>
    Public Class Clientes
        Public Function Buscar(ByVal servidor As String) As String
            Dim codigo As String = InputBox("Código del cliente", "Buscar cliente")
            If codigo = "" Then Return ""
            Dim comando As New OleDbCommand("SELECT email FROM Clientes WHERE CODIGO = ?", VariablesCaja.g_conexion)
            comando.Parameters.AddWithValue("CODIGO", codigo)
            Dim correo As Object = comando.ExecuteScalar()
            Return codigo & "@" & If(correo Is Nothing OrElse IsDBNull(correo), "", correo.ToString)
        End Function
    End Class
End Namespace
