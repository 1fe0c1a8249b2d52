''' <summary>
''' 020_Caja sobre la base de prueba: las ventanas de la caja reciben la conexión, el disco, el procesador, el
''' redimensionador y el idioma como se los da el programa que abre la caja (VariablesCaja.Iniciar).
''' </summary>
Public Class CajaPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()

    Public Sub New()
        ' xUnit builds a new instance for each test, so every test gets a fresh database and calls
        ' VariablesCaja.Iniciar again with disk "C" and processor "1".
        VariablesCaja.Iniciar(conexion, "C", "1", New Utilidades.Redimensionar(conexion, "C", "1"), "SPANISH")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        conexion.Close()
    End Sub

    <Fact>
    Public Sub VentasActivasBorraLasNoCobradasYDejaLasCerradas()
        ' codAlmacen is the only column that separates sale 3, on 2, from the other two on
        ' terminal "1" set below.
        Ejecutar(conexion, "INSERT INTO MovimAbiertos (NumVenta, Intro, Nombre, baseImp, codAlmacen) VALUES (1, 'Mesa 1', 'Ana', 10, 1)")
        Ejecutar(conexion, "INSERT INTO MovimAbiertos (NumVenta, Intro, Nombre, baseImp, codAlmacen) VALUES (2, 'Mesa 2', 'Luis', 20, 1)")
        Ejecutar(conexion, "INSERT INTO MovimAbiertos (NumVenta, Intro, Nombre, baseImp, codAlmacen) VALUES (3, 'Mesa 3', 'Eva', 30, 2)")
        Ejecutar(conexion, "INSERT INTO facturas_cabecera (Cab_NumFactura, Cab_NumVenta) VALUES (7, 2)")
        ' These shared values are set before the sales window is built.
        VariablesCaja.Compartido = False
        VariablesCaja.gblTerminal = "1"
        Using ventana As New frmVentasActivas(Point.Empty, New Size(800, 600), Nothing)
            ventana.Show()
            ventana.EliminarVentasNoCobradas()
        End Using
        ' La venta 1 (sin factura, de este terminal) se borra; la 2 tiene factura y la 3 es de otro terminal.
        Assert.Equal("2,3", String.Join(",", New OleDbCommand("SELECT NumVenta FROM MovimAbiertos ORDER BY NumVenta", conexion).ExecuteReader().Cast(Of Data.Common.DbDataRecord).Select(Function(r) r(0).ToString)))
    End Sub

    <Fact>
    Public Sub ConsumoBonoMuestraLasSesionesQueQuedanYAceptaConSi()
        Using ventana As New FrmConsumoBono(Point.Empty, New Size(400, 300), "Ana", "Masaje", 10, 3)
            ' The constructor fills the label before Show: with the arguments 10 and 3 it is
            ' expected to show their difference, 7.
            Assert.Equal("7", Control(Of Label)(ventana, "lblDisponibles").Text)
            ventana.Show()
            Pulsar(ventana, "cmdAceptar_Click")
            ' Accepting is expected to answer Yes rather than OK.
            Assert.Equal(DialogResult.Yes, ventana.DialogResult)
        End Using
    End Sub

    <Fact>
    Public Sub ConfirmacionEliminacionMuestraLaVentaYDevuelveOK()
        Using ventana As New frmConfirmacionEliminacion(Point.Empty, New Size(400, 300), "12", "01/01/2026", "10,00")
            ' The constructor shows the sale number before Show; removing the sale answers OK.
            Assert.Equal("12", Control(Of Label)(ventana, "lblNumVenta").Text)
            ventana.Show()
            Pulsar(ventana, "btnEliminarVenta_Click")
            Assert.Equal(DialogResult.OK, ventana.DialogResult)
        End Using
    End Sub

    <Fact>
    Public Sub InfoConsumosDeBonosMuestraElClienteYSusBonos()
        Using ventana As New frmInfoConsumos(Point.Empty, New Size(800, 600), "Bonos", 5, "Ana", "BONOS", New DataGridView, New TextBox)
            ventana.Show()
            Assert.Equal("Ana", Control(Of Label)(ventana, "lblnomCliente").Text)
            ' The "Bonos" arguments are expected to make the frBonos panel visible.
            Assert.True(Control(Of Panel)(ventana, "frBonos").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub CajaRestauranteLeeElCajonDeSusPreferencias()
        Ejecutar(conexion, "INSERT INTO PREFERENCIAS (FOTO_FONDO, ABRIR_CAJON_TICKET) VALUES ('', 'si')")
        Using ventana = frmCajaTpv.Instance(conexion, "C", "1", "SPANISH")
            ventana.Show()
            ' Reading the 'si' row sets both shared drawer values: the flag to True and the ticket
            ' text to 'si'.
            Assert.True(VariablesCaja.g_ABRIR_CAJON)
            Assert.Equal("si", VariablesCaja.g_ABRIR_CAJON_TICKET)
        End Using
    End Sub
    <Fact>
    Public Sub ObservacionesDeCocinaNuevaPredefinidaYAceptada()
        Using ventana As New FrmObservacionesCocina(Point.Empty, New Size(1000, 700), "4", "Terraza", "12", "Eva", New TextBox)
            ventana.Show()
            ' Una observación predefinida nueva, escrita con el teclado de la ventana.
            Pulsar(ventana, "btnNuevaObs_Click")
            ' These four keyboard buttons type "SA", which the save stores in ObservacionesVenta.
            For Each tecla In {"Button32", "Button16", "Button28", "Button13"}
                Control(Of Button)(ventana, tecla).PerformClick()
            Next
            Pulsar(ventana, "btnGuardarObs_Click")
            Assert.Equal("SA", Valor(conexion, "SELECT descobja_observacionVta FROM ObservacionesVenta"))
            ' Su botón la añade a la observación, que pasa a la rejilla al aceptarla.
            Control(Of PanelTactil2017.PanelTactil)(ventana, "PanelTactil_observaciones").Controls.Find("cmdBoton", True).Cast(Of Button).Single().PerformClick()
            Pulsar(ventana, "btnAceptarObs_Click")
            Assert.Equal("SA", Control(Of DataGridView)(ventana, "gridObs").Rows(0).Cells("Observacion").Value)
        End Using
    End Sub

    <Fact>
    Public Sub ElDescuentoDelCobroDeRestauranteSaleDelTotal()
        ' Los decimales de los importes, que pone la caja al abrirse.
        VariablesCaja.decimalesMostrar = 2
        Using cobro As New frmCobrar()
            cobro.Show()
            Control(Of TextBox)(cobro, "txtTotalVenta").Text = FormatNumber(80, 2)
            Control(Of TextBox)(cobro, "txtDescuento").Text = "5%"
            Pulsar(cobro, "btnGuardarDescuento_Click")
            ' 5% of 80 is 4, so the total drops to 76, formatted with two decimals.
            Assert.Equal(FormatNumber(76, 2), Control(Of TextBox)(cobro, "txtTotalVenta").Text)
            ' FinalizarVenta lee el porcentaje como número.
            Assert.Equal("5", Control(Of TextBox)(cobro, "txtDescuento").Text)
            Pulsar(cobro, "btnCancelarDescuento_Click")
            ' Cancelling the discount restores the total to 80.
            Assert.Equal(FormatNumber(80, 2), Control(Of TextBox)(cobro, "txtTotalVenta").Text)
        End Using
    End Sub
End Class
