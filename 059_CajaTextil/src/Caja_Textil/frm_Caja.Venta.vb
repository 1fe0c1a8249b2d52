' Lo que la ventana de la caja textil usa: el arranque de la ventana, la conexión de
' informes, el nombre de la base, la venta de un producto por su código de barras o su código, el cliente, el empleado,
' la hora, los botones de la venta (nueva, empleado, ventas activas, buscar producto, terminar, opciones, cajetín) y
' los manejadores que nada unía.

Namespace Caja_Textil
Partial Public Class frm_Caja

    Private ReadOnly aviso As String = "Producto no encontrado"
    Private ReadOnly clientenoexiste As String = "El cliente no existe"
    Private ReadOnly agencia As String = "Caja"
    Private _lineaVenta As Integer

    ''' <summary>Crea los controles, los colorea y los ajusta a la pantalla; une los manejadores que el diseñador no unía.</summary>
    Sub lanzarPrincipal()
        InitializeComponent()
        _colorizer.ColorearFormulario(Me)
        Dim ancho As Integer, alto As Integer
        Billing.GlobalState.Resizer.ObtenerDimensiones(ancho, alto)
        If ancho > 0 And alto > 0 Then Billing.GlobalState.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, ancho, alto, False)
        AddHandler cmd_Salir.Click, AddressOf TryClose
        AddHandler cmd_Ayuda.Click, AddressOf OpenHelpFile
        AddHandler Bandera.Click, AddressOf ShowMainForm
        AddHandler txtCantidad.KeyPress, AddressOf OnQuantityKeyPress
        AddHandler txtnomCliente.KeyPress, AddressOf OnCustomerNameKeyPress
        AddHandler tmrHora.Tick, Sub() Horas()
    End Sub

    ''' <summary>La conexión de la base de informes (datos\Datos.mdb junto al programa); sólo se crea.</summary>
    Sub AbroConexionInformes()
        Billing.GlobalState.BackupConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Data Source=" & Application.StartupPath & "\datos\Datos.mdb")
    End Sub

    ''' <summary>El nombre de la base (el fichero hasta el primer punto), en mayúsculas.</summary>
    Function obtenerNombreBD() As String
        Return UCase(Split(System.IO.Path.GetFileName(Billing.GlobalState.Connection.DataSource), ".")(0))
    End Function

    Private Sub CargarEmpleados()
        lbl_Empleado.Text = ""
        lbl_Empleado.Tag = Nothing
    End Sub

    Private Sub CargarCliente()
        txtnomCliente.Text = ""
        Utilidades.Utilidades.NumeroCliente = 0
    End Sub

    Private Sub Horas()
        lblHora.Text = Now.ToShortTimeString
        tmrHora.Enabled = True
    End Sub

    Private Sub Fecha()
        dtpFechaVenta.Value = Date.Today
    End Sub

    ''' <summary>Los colores de la tienda (guardados al empezar) en la cabecera y los botones de la venta.</summary>
    Private Sub PersonalizarEntornoCaja()
        If Not Billing.GlobalState.HeaderColor.IsEmpty Then fr_cabecera.BackColor = Billing.GlobalState.HeaderColor
        If Not Billing.GlobalState.ButtonColor.IsEmpty Then
            For Each b As Button In {cmdNuevaVenta, cmd_CambioEmpleado, cmd_VentasActivas, cmdTerminarVenta}
                b.BackColor = Billing.GlobalState.ButtonColor
            Next
        End If
    End Sub

    ''' <summary>El producto del código de barras (prod): código, nombre, precio, stock, talla y color.</summary>
    Private Function DatosProductos(ByVal con As OleDbConnection, ByVal codigo As String) As Billing.GlobalState.Product
        Dim prod As Billing.GlobalState.Product = Nothing
        Dim dr As DataTableReader = Billing.GlobalState.Connection2.ConsultaBD_DataTableReader("SELECT codigo, nombre, codbarras, pvp, stock, iva, Talla, Color FROM prod WHERE codbarras = ? AND (Borrado IS NULL OR Borrado = 0)", codigo)
        If dr.Read Then
            prod = New Billing.GlobalState.Product(dr("codigo").ToString, dr("nombre") & "", dr("codbarras") & "", "", "",
                                               Numero(dr("pvp")), Numero(dr("stock")), 0, Numero(dr("iva")), False,
                                               dr("Talla") & "", dr("Color") & "", dr("codbarras") & "", Numero(dr("pvp")), Numero(dr("stock")))
        End If
        dr.Close()
        Return prod
    End Function

    ''' <summary>Un número de la base (0 si es nulo), sin pasar por texto: Val no lee la coma decimal de la cultura.</summary>
    Private Shared Function Numero(ByVal valor As Object) As Double
        Return If(IsDBNull(valor), 0, CDbl(valor))
    End Function

    ''' <summary>El código de barras del producto cuyo código (o código de artículo) es el tecleado.</summary>
    Private Function BuscoCodigoAlternativo(ByVal codigo As String) As String
        Dim otro As String = ""
        Dim dr As DataTableReader = Billing.GlobalState.Connection2.ConsultaBD_DataTableReader("SELECT codbarras FROM prod WHERE CAST(codigo AS TEXT) = ? OR CAST(codarticulo AS TEXT) = ? OR CodigoBarras = ?", codigo, codigo, codigo)
        If dr.Read Then otro = dr("codbarras") & ""
        dr.Close()
        Return otro
    End Function

    ''' <summary>Muestra el producto encontrado y lo vende (pide la cantidad si la caja lo pide).</summary>
    Private Sub MostrarResultado(ByVal prod As Billing.GlobalState.Product)
        lblNomProd.Text = prod.Nombre
        lblNomProd.Tag = prod
        lblStock.Text = prod.Stock
        txtCod.Text = prod.Id
        ActivaCantidad(prod)
    End Sub

    ''' <summary>
    ''' Añade el producto a la venta: una línea de la rejilla y de Factura_Temp (la venta en curso), con la talla y el
    ''' color elegidos en la tabla de tallas y colores cuando el producto la tiene.
    ''' </summary>
    Public Sub Venta(ByVal item As Object, ByVal cantidad As Double, ByVal codigo As String, ByVal origen As String, ByVal elegirTalla As Boolean)
        Dim prod As Billing.GlobalState.Product = CType(item, Billing.GlobalState.Product)
        If elegirTalla AndAlso TieneTallas(prod.Id) Then
            Using frm As New frmTallaColor(New Point(fr_Hijo.Left, fr_Hijo.Top), fr_Hijo.Size, prod)
                If frm.ShowDialog() <> DialogResult.OK OrElse frm._selectedEntry Is Nothing Then Exit Sub
                prod = New Billing.GlobalState.Product(prod.Id, prod.Nombre, prod.Symbol, "", "", frm._selectedEntry.PrecioTalla, frm._selectedEntry.StockTalla, 0, prod.Iva, False,
                                                   frm._selectedEntry.Talla, frm._selectedEntry.Color, frm._selectedEntry.Source, frm._selectedEntry.PrecioTalla, frm._selectedEntry.StockTalla)
            End Using
        End If
        Dim empleado As Billing.GlobalState.PanelItem = TryCast(lbl_Empleado.Tag, Billing.GlobalState.PanelItem)
        Dim codEmpleado As String = If(empleado Is Nothing, "0", empleado.Id)
        _lineaVenta += 1
        Dim importe As Double = Math.Round(prod.Precio * cantidad, 2)
        Billing.GlobalState.Connection2.GrabacionBD("INSERT INTO Factura_Temp (TIPO_DOC, SERIE_DOC, FACTURA, LINEA, CODIGO_EMPLEADO, TIPO_ITEM, CODIGO, TALLA, CANTIDAD_VENDIDA, PVP_UNIDAD, PRECIO_FINAL, PORCENTAJE_IVA, TOTAL_CON_IVA, CUENTA) VALUES ('TICKET', ?, ?, ?, ?, 'ARTICULO', ?, ?, ?, ?, ?, ?, ?, ?)",
                                            Billing.GlobalState.DocumentSeries, Billing.GlobalState.MaxRecords, _lineaVenta, codEmpleado, prod.Id, prod.Talla, cantidad, prod.Precio, importe, prod.Iva, importe, prod.Color)
        Dim fila As Integer = grid_Detalles.Rows.Add()
        With grid_Detalles.Rows(fila)
            .Cells(codigo_item.Index).Value = prod.Id
            .Cells(nombre_item.Index).Value = prod.Nombre
            .Cells(precio_unit_item.Index).Value = prod.Precio
            .Cells(unidades_item.Index).Value = cantidad
            .Cells(Precio.Index).Value = importe
            .Cells(codempleado_item.Index).Value = codEmpleado
            .Cells(nomempleado_item.Index).Value = lbl_Empleado.Text
            .Cells(tipo_venta_item.Index).Value = "ARTICULO"
            .Cells(indice_item.Index).Value = _lineaVenta
            .Cells(impuesto_item.Index).Value = prod.Iva
            .Cells(CodTalla.Index).Value = prod.Talla
            .Cells(CodColor.Index).Value = prod.Color
            .Cells(tallaColor.Index).Value = Trim(prod.Talla & " " & prod.Color)
        End With
        ActualizarTotal()
    End Sub

    Private Function TieneTallas(ByVal codProducto As String) As Boolean
        Dim dr As DataTableReader = Billing.GlobalState.Connection2.ConsultaBD_DataTableReader("SELECT Cod_Producto FROM T_Tallas_color WHERE Cod_Producto = ?", Val(codProducto))
        Dim hay As Boolean = dr.Read
        dr.Close()
        Return hay
    End Function

    ''' <summary>El total de la venta: la suma de los importes de la rejilla.</summary>
    Private Sub ActualizarTotal()
        Dim total As Double = 0
        For Each fila As DataGridViewRow In grid_Detalles.Rows
            total += Numero(If(fila.Cells(Precio.Index).Value, 0))
        Next
        CajaText_Pago.Text = FormatNumber(total, Billing.GlobalState.DecimalPlaces)
    End Sub

    ''' <summary>El cliente elegido pasa a la venta; si debe algo, la caja lo avisa (frmInfoDeuda).</summary>
    Private Sub CargaCliente(ByVal codCliente As Long)
        txtnomCliente.Tag = codCliente
        Utilidades.Utilidades.NumeroCliente = codCliente
        Dim deuda As Double = 0
        If Billing.GlobalState.CurrentSale.TieneDeuda(Billing.GlobalState.Connection2, codCliente, deuda) Then
            Using aviso As New frmInfoDeuda(New Point(fr_Hijo.Left, fr_Hijo.Top), fr_Hijo.Size, codCliente, txtnomCliente.Text, deuda)
                aviso.ShowDialog()
            End Using
        End If
    End Sub

    ''' <summary>La caja empieza con una venta nueva.</summary>
    Private Sub frm_Caja_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        pulsadoBTNnuevaVenta(cmdNuevaVenta, EventArgs.Empty)
    End Sub

    Private Sub MantenemosCliente(ByVal codCliente As Long)
        Dim extra As String = ""
        txtnomCliente.Text = Billing.GlobalState.NombreCliente(Billing.GlobalState.Connection2, codCliente, extra)
        _currentKey = extra
        CargaCliente(codCliente)
    End Sub

    ''' <summary>Nueva venta: vacía las líneas de la venta en curso y toma el número siguiente.</summary>
    Private Sub pulsadoBTNnuevaVenta(sender As Object, e As EventArgs) Handles cmdNuevaVenta.Click
        Billing.GlobalState.MaxRecords = Billing.GlobalState.CurrentSale.ObtenerUltimoNumFacReal(Billing.GlobalState.Connection2) + 1
        Billing.GlobalState.CurrentSale.IdVenta = Billing.GlobalState.MaxRecords
        grid_Detalles.Rows.Clear()
        _lineaVenta = 0
        CargarCliente()
        txtnomCliente.Tag = Nothing
        ActualizarTotal()
        lblUltimaFactura.Text = Billing.GlobalState.MaxRecords - 1
        DesactivaCantidad()
    End Sub

    ''' <summary>Cambio de empleado: el usuario tecleado (Empleados) pasa a ser el de la venta.</summary>
    Private Sub pulsadoBTNcambioEmp(sender As Object, e As EventArgs) Handles cmd_CambioEmpleado.Click
        Dim usuarioEmp As String = InputBox("Usuario", agencia)
        If usuarioEmp = "" Then Exit Sub
        Dim id As Long
        Dim nombre As String = Billing.GlobalState.LookupWithId(Billing.GlobalState.Connection2, usuarioEmp, id)
        If id < 0 Then Exit Sub
        lbl_Empleado.Text = nombre
        lbl_Empleado.Tag = New Billing.GlobalState.PanelItem(id.ToString, nombre, "", "", "", usuarioEmp, "", Billing.GlobalState.CurrentSale.obtenerComisionCompartidaXCodEmpleado(Billing.GlobalState.Connection2, id))
        Utilidades.Utilidades.NumeroUsuario = id
    End Sub

    Private Sub pulsadoBTNventasActivas(sender As Object, e As EventArgs) Handles cmd_VentasActivas.Click
        MsgBox(Billing.GlobalState.CurrentSale.ObtenerCantidadVentasActivas(Billing.GlobalState.Connection2), MsgBoxStyle.Information, agencia)
    End Sub

    ''' <summary>Busca el producto por el código tecleado (o su código de barras) y lo vende.</summary>
    Private Sub pulsadoBTNbuscarProducto(sender As Object, e As EventArgs) Handles cmdBuscarProducto.Click
        If txtCod.Text.Length = 0 Then Exit Sub
        Dim prod As Billing.GlobalState.Product = DatosProductos(Billing.GlobalState.Connection, BuscoCodigoAlternativo(txtCod.Text))
        If prod Is Nothing Then prod = DatosProductos(Billing.GlobalState.Connection, txtCod.Text)
        If prod Is Nothing Then
            lblNomProd.Text = aviso
        Else
            MostrarResultado(prod)
        End If
    End Sub

    ''' <summary>Terminar la venta: el cobro y, cobrada, el aviso de la última venta.</summary>
    Private Sub pulsadoBTNterminarVenta(sender As Object, e As EventArgs) Handles cmdTerminarVenta.Click
        If grid_Detalles.Rows.Count = 0 Then Exit Sub
        Dim cliente As Object = Billing.ValueHolder.Value
        If TypeOf txtnomCliente.Tag Is Long AndAlso CLng(txtnomCliente.Tag) > 0 Then
            cliente = New Billing.GlobalState.Customer With {.id_Txt = txtnomCliente.Tag, .nombre_Apellidos_Txt = txtnomCliente.Text, .documentoIdentidad_Txt = _currentKey}
        End If
        Dim total As Double = If(IsNumeric(CajaText_Pago.Text), CDbl(CajaText_Pago.Text), 0)
        Using cobro As New frmCobrar(New Point(fr_Hijo.Left, fr_Hijo.Top), fr_Hijo.Size, total, cliente, False, dtpFechaVenta.Value, False, lbl_Empleado.Tag)
            If cobro.ShowDialog() <> DialogResult.OK Then Exit Sub
            Dim ultima As New frmUltimaVenta(New Point(fr_Hijo.Left, fr_Hijo.Top), cobro.Total, cobro.Entrega, cobro.Devolucion, cobro.FormaPago, Billing.GlobalState.MaxRecords, New Point(fr_Hijo.Left, fr_Hijo.Top), fr_Hijo.Size)
            ultima.Show()
        End Using
        pulsadoBTNnuevaVenta(cmdNuevaVenta, EventArgs.Empty)
    End Sub

    ''' <summary>El menú de opciones de la caja; Devolución abre el abono de una venta, Borrar anula la venta en curso.</summary>
    Private Sub cmdOpcionesCaja_Click(sender As Object, e As EventArgs) Handles cmdOpcionesCaja.Click
        Using opciones As New frmOpcionesCaja(New Point(fr_Hijo.Left, fr_Hijo.Top), fr_Hijo.Size, lbl_Empleado.Tag)
            If opciones.ShowDialog() <> DialogResult.OK Then Exit Sub
            If opciones.Accion = "traer" Then
                Using abono As New frmAbonoVenta(New Point(fr_Hijo.Left, fr_Hijo.Top), fr_Hijo.Size, lbl_Empleado.Tag, opciones.esBoleta)
                    abono.obj_Venta = Billing.GlobalState.CurrentSale
                    abono.ShowDialog()
                End Using
            ElseIf opciones.Accion = "cliente" Then
                OpenClientSearch(cmdBuscarCliente, EventArgs.Empty)
            ElseIf opciones.Accion = "borrar" Then
                Billing.GlobalState.Connection2.GrabacionBD("DELETE FROM Factura_Temp WHERE FACTURA = ?", Billing.GlobalState.MaxRecords)
                pulsadoBTNnuevaVenta(cmdNuevaVenta, EventArgs.Empty)
            End If
        End Using
    End Sub

    Private Sub cmd_Cajetin_Click(sender As Object, e As EventArgs) Handles cmd_Cajetin.Click
        Billing.GlobalState.CurrentSale.AbrirCajetin(Billing.GlobalState.Connection2, Billing.GlobalState.Connection)
    End Sub

End Class
End Namespace
