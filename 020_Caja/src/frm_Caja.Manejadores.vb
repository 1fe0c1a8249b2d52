' Los manejadores de frm_Caja que nada unía, escritos desde lo que ya hace la ventana y su gemela de 059
' (pulsadoBTNnuevaVenta, pulsadoBTNcambioEmp, cmd_Cajetin_Click, OnCustomerNameKeyPress): la venta (productos, servicios
' y familias en botones táctiles; cada pulsación es una línea de grid_Detalles), el cobro (frmCobrar_Estetica), que
' graba la venta cerrada (facturas_cabecera y sus líneas en DETFACTURAS), el empleado, el cliente, los tops, la deuda, el
' depósito a cuenta y los avisos con temporizador. Lo que es de otro programa (agenda, asistente, promoción, ficha
' técnica) abre la ventana de ModuloAusente.

Partial Public Class frm_Caja

    ' Tipos de línea en DETFACTURAS.TIPOPRODUCTO.
    Private Const LineaProducto As Integer = 1
    Private Const LineaServicio As Integer = 2
    Private Const LineaPack As Integer = 3

    Private lineaVenta As Integer
    Private ingresandoDeposito As Boolean

    ''' <summary>
    ''' Las columnas de cada rejilla (Disposicion las crea sueltas) y los avisos que se muestran y ocultan juntos: cada
    ''' marco recoge los controles que lleva.
    ''' </summary>
    Private Sub DisponerCaja()
        Columnas(grid_Detalles, False, {codigo_item, "Código"}, {nombre_item, "Artículo"}, {unidades_item, "Uds."}, {precio_unit_item, "Precio"},
                 {Precio, "Importe"}, {nomempleado_item, "Empleado"}, {borrar_item, "Borrar"}, {tipo_venta_item, ""}, {impuesto_item, ""}, {codempleado_item, ""})
        Columnas(gridItems, True, {codigo, "codigo"}, {nombreserv, "nombre"}, {precioserv, "precio"})
        Columnas(gridTops, True, {unidadesTop, "unidades"}, {nombretop, "nombre"}, {codigotop, "codigo"})
        Columnas(gridConsumo, True, {numFac, "numFac"}, {fechaConsumo, "fechaConsumo"}, {unidades, "unidades"}, {itemconsumo, "itemconsumo"},
                 {precioconsumo, "precioconsumo"}, {pago, "pago"})
        For Each rejilla As DataGridView In {grid_Detalles, gridItems, gridTops, gridConsumo}
            rejilla.AllowUserToAddRows = False
        Next
        ' Los tiempos de los avisos, los del diseño de la caja gemela (059).
        tmrTop.Interval = 7390 : tmrTopBaja.Interval = 2600 : tmrfinDeuda.Interval = 3000 : tmrModificarVenta.Interval = 700 : tmr_Promo_1.Interval = 3000
        gridItems.Visible = False
        Agrupar(frTop, lblTopInfoServ, lblTopInfoProductos, lblTopInfoClientes, lblTopInfoPacks, dtpdesdeTop, dtphastaTop, cmdActualizarTop, cmdSalirTop, gridTops)
        Agrupar(frDeuda, lblNomClienteDeuda, txtImporteDeuda, cmdClientesDeuda, Button2)
        Agrupar(frDindep, lblNomCliDinDep, txtValDinDep, Button4)
        Agrupar(frPromoAzure, lblDescPromoAzure, lblHoras, cmdComprarPromo, Label33)
        ' Los marcos de la disposición (ocultos) llevan su medida: con ellos colocan y miden sus ventanas las opciones, el
        ' abono y los avisos de la caja (la zona de trabajo, a la derecha de la separación vertical y bajo la horizontal).
        fr_Hijo.SetBounds(0, 0, ClientSize.Width, ClientSize.Height)
        fr_SeparacionV.SetBounds(ClientSize.Width \ 3, 0, 4, ClientSize.Height)
        fr_SeparacionH1.SetBounds(0, 60, ClientSize.Width, 4)
        PanelItems.Size = New Size(600, 300)
        panelSecciones.Size = New Size(600, 120)
        ' Lo de la venta va al principio del flujo, a la vista sin desplazar: el ticket, sus botones, las familias y los artículos.
        Dim venta() As Control = {grid_Detalles, cmdFamilias, cmdServicios, cmdProductos, cmdPack, CajaText_Pago, cmdTerminarVenta, panelSecciones, PanelItems}
        For i As Integer = 0 To venta.Length - 1
            grid_Detalles.Parent.Controls.SetChildIndex(venta(i), i)
        Next
    End Sub

    ''' <summary>Pone en la rejilla las columnas dadas ({columna, texto}); sin texto, la columna va oculta. En una rejilla
    ''' de datos el texto es también la columna de la consulta que la llena.</summary>
    Private Shared Sub Columnas(ByVal rejilla As DataGridView, ByVal deDatos As Boolean, ByVal ParamArray columnas()() As Object)
        rejilla.AutoGenerateColumns = False
        For Each par As Object() In columnas
            Dim columna As DataGridViewColumn = par(0)
            columna.HeaderText = par(1)
            columna.Visible = CStr(par(1)) <> ""
            If deDatos Then columna.DataPropertyName = par(1)
            rejilla.Columns.Add(columna)
        Next
    End Sub

#Region "La venta"
    ''' <summary>La caja empieza con una venta nueva.</summary>
    Private Sub frm_Caja_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        cmdNuevaVenta_Click(cmdNuevaVenta, EventArgs.Empty)
    End Sub

    ''' <summary>Nueva venta: sin líneas ni cliente, con el número de venta siguiente.</summary>
    Private Sub cmdNuevaVenta_Click(sender As Object, e As EventArgs) Handles cmdNuevaVenta.Click
        grid_Detalles.Rows.Clear()
        lineaVenta = 0
        LimpiarPantalla()
        NroVenta = DevolverNumVenta(ConexBD)
        lblUltimaFactura.Text = dbINTRA.ObtenerUltimoNumFacReal(EmpresaActual)
        ActualizarTotal()
    End Sub

    Private Sub cmdProductos_Click(sender As Object, e As EventArgs) Handles cmdProductos.Click
        MostrarItems(ConexBD.ConsultaBD_DataTable("SELECT codigo, nombre, pvp AS precio, iva, stock, Coste AS coste, 1 AS tipo FROM prod WHERE Borrado IS NULL OR Borrado = 0 ORDER BY nombre"))
    End Sub

    Private Sub cmdServicios_Click(sender As Object, e As EventArgs) Handles cmdServicios.Click
        MostrarItems(ConexBD.ConsultaBD_DataTable("SELECT idServicio AS codigo, descripcion AS nombre, precio, impuesto AS iva, 0 AS stock, coste, 2 AS tipo FROM servicios WHERE activo <> 0 ORDER BY descripcion"))
    End Sub

    ''' <summary>Las familias (secciones) de productos; al pulsar una salen sus productos.</summary>
    Private Sub cmdFamilias_Click(sender As Object, e As EventArgs) Handles cmdFamilias.Click
        Dim lista As New List(Of Object)
        For Each fila As DataRow In ConexBD.ConsultaBD_DataTable("SELECT codigo, Nombre FROM Secciones WHERE borrado IS NULL OR borrado = 0 ORDER BY Nombre").Rows
            lista.Add(Boton(fila, fila("Nombre").ToString, AddressOf objpanel_Secc_ClickBoton))
        Next
        panelSecciones.MostrarLista(lista)
    End Sub

    Private Sub objpanel_Secc_ClickBoton(sender As Object, contenedor As PanelTactil2017.ObjetoPanel)
        Dim seccion As DataRow = contenedor.Valor
        MostrarItems(ConexBD.ConsultaBD_DataTable("SELECT codigo, nombre, pvp AS precio, iva, stock, Coste AS coste, 1 AS tipo FROM prod WHERE secciones = ? AND (Borrado IS NULL OR Borrado = 0) ORDER BY nombre", seccion("codigo")))
    End Sub

    ''' <summary>Los packs del cliente del ticket: su consumo (frmInfoConsumos) pasa a la venta.</summary>
    Private Sub cmdPack_Click(sender As Object, e As EventArgs) Handles cmdPack.Click
        Dim consumos As New frmInfoConsumos(New Point(Left + 40, Top + 40), New Size(Width * 2 \ 3, Height * 2 \ 3), cmdPack.Text, Val(txtnomCliente.Tag & ""),
                                            txtnomCliente.Text, "PAQUETE", grid_Detalles, CajaText_Pago)
        consumos.ShowDialog()
        ActualizarTotal()
    End Sub

    ''' <summary>Los artículos en botones (PanelItems) y en la vista clásica (gridItems).</summary>
    Private Sub MostrarItems(ByVal datos As DataTable)
        Dim lista As New List(Of Object)
        For Each fila As DataRow In datos.Rows
            lista.Add(Boton(fila, fila("nombre") & vbCrLf & FormatNumber(Num(fila("precio")), MONEDA_DECIMALES), AddressOf objpanel_Item_ClickBoton))
        Next
        gridItems.DataSource = datos
        PanelItems.MostrarLista(lista)
        PanelItems.Visible = Not gridItems.Visible
    End Sub

    Private Function Boton(ByVal valor As Object, ByVal texto As String, ByVal manejador As PanelTactil2017.ObjetoPanel.ClickBotonEventHandler) As PanelTactil.ObjetoPanel
        Dim objeto As New PanelTactil.ObjetoPanel With {.Valor = valor, .TextoBoton = texto, .VisibleLabel = False,
                                                       .ColorBoton = Colorear.ObtenercolorFondoBoton, .ColorLetraBoton = Colorear.ObtenerColor_Letra_Boton}
        AddHandler objeto.ClickBoton, manejador
        Return objeto
    End Function

    ''' <summary>Un artículo pulsado es una línea más de la venta, con el empleado de la caja.</summary>
    Private Sub objpanel_Item_ClickBoton(sender As Object, contenedor As PanelTactil2017.ObjetoPanel)
        Dim articulo As DataRow = contenedor.Valor
        Dim empleado As BD.Empleados = TryCast(lbl_Empleado.Tag, BD.Empleados)
        lineaVenta += 1
        Dim fila As Integer = grid_Detalles.Rows.Add()
        With grid_Detalles.Rows(fila)
            .Cells(codigo_item.Index).Value = articulo("codigo")
            .Cells(nombre_item.Index).Value = articulo("nombre")
            .Cells(unidades_item.Index).Value = 1
            .Cells(precio_unit_item.Index).Value = Num(articulo("precio"))
            .Cells(Precio.Index).Value = Num(articulo("precio"))
            .Cells(impuesto_item.Index).Value = Num(articulo("iva"))
            .Cells(tipo_venta_item.Index).Value = articulo("tipo")
            .Cells(codempleado_item.Index).Value = If(empleado Is Nothing, "0", empleado.Id)
            .Cells(nomempleado_item.Index).Value = If(empleado Is Nothing, "", lbl_Empleado.Text)
        End With
        ActualizarTotal()
    End Sub

    ''' <summary>Un importe de la rejilla o de una caja de texto (en la cultura del programa); vacío es 0.</summary>
    Private Shared Function Num(ByVal valor As Object) As Double
        Return If(valor Is Nothing OrElse IsDBNull(valor) OrElse CStr(valor) = "", 0, CDbl(valor))
    End Function

    ''' <summary>El total de la venta (la suma de los importes de las líneas) y sus unidades.</summary>
    Private Sub ActualizarTotal()
        Dim total As Double = 0, unidadesVenta As Double = 0
        For Each fila As DataGridViewRow In grid_Detalles.Rows
            total += Num(fila.Cells(Precio.Index).Value)
            unidadesVenta += Num(fila.Cells(unidades_item.Index).Value)
        Next
        CajaText_Pago.Text = FormatNumber(total, MONEDA_DECIMALES)
        CajaText_Pago.Tag = total
        txtTotalArticulos.Text = unidadesVenta
    End Sub

    ''' <summary>Borra las líneas marcadas en Borrar; sin ninguna marcada, la línea elegida.</summary>
    Private Sub cmd_Borrar_Click(sender As Object, e As EventArgs) Handles cmd_Borrar.Click
        Dim marcadas = grid_Detalles.Rows.Cast(Of DataGridViewRow).Where(Function(f) CBool(If(f.Cells(borrar_item.Index).Value, False))).ToList()
        If marcadas.Count = 0 AndAlso grid_Detalles.CurrentRow IsNot Nothing Then marcadas.Add(grid_Detalles.CurrentRow)
        For Each fila As DataGridViewRow In marcadas
            grid_Detalles.Rows.Remove(fila)
        Next
        ActualizarTotal()
    End Sub

    ''' <summary>Pulsar Borrar marca la línea; pulsar otra celda abre la lupa de la línea (frmLupa).</summary>
    Private Sub grid_Detalles_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_Detalles.CellClick
        If e.RowIndex < 0 Then Exit Sub
        Dim fila As DataGridViewRow = grid_Detalles.Rows(e.RowIndex)
        If e.ColumnIndex = borrar_item.Index Then
            fila.Cells(borrar_item.Index).Value = Not CBool(If(fila.Cells(borrar_item.Index).Value, False))
        Else
            Dim lupa As New frmLupa(New Point(Left + 40, Top + 40), New Size(Width * 2 \ 3, Height * 2 \ 3), fila, CajaText_Pago)
            lupa.ShowDialog()
            ActualizarTotal()
        End If
    End Sub

    ''' <summary>La vista táctil (botones) o la clásica (rejilla) de los artículos.</summary>
    Private Sub lbl_Vista_Click(sender As Object, e As EventArgs) Handles lbl_Vista.Click
        gridItems.Visible = Not gridItems.Visible
        PanelItems.Visible = Not gridItems.Visible
    End Sub

    ''' <summary>
    ''' Terminar la venta: el cobro de estética (frmCobrar_Estetica) con el total, el cliente, la fecha y el empleado;
    ''' cobrada, la venta se graba, se muestra la última venta y empieza otra.
    ''' </summary>
    Private Sub cmdTerminarVenta_Click(sender As Object, e As EventArgs) Handles cmdTerminarVenta.Click
        If grid_Detalles.Rows.Count = 0 AndAlso Not ingresandoDeposito Then Exit Sub
        Dim total As Double = If(ingresandoDeposito, Num(txtValDinDep.Text), CDbl(CajaText_Pago.Tag))
        Dim cliente As Cliente = Nothing
        If Val(txtnomCliente.Tag & "") > 0 Then cliente = New Cliente With {.Id = Val(txtnomCliente.Tag & ""), .Nombre = txtnomCliente.Text}
        Global.A.ModuloCobro.RecibeObjeto_AB_Ini = New Global.A.ModuloCobro.DatosCobro(ConexBD, NroVenta, objVenta, MONEDA_DECIMALES, lbl_Empleado.Text)
        Dim posicion As Point = Location
        Using cobro As New frmCobrar_Estetica(posicion, Size, total, cliente, ingresandoDeposito, dtpFechaVenta.Value, lbl_Empleado.Tag)
            If cobro.ShowDialog() <> DialogResult.OK Then Exit Sub
            Dim numFactura As Long = If(ingresandoDeposito, 0, GrabarVenta(cobro.FormaPago))
            If ingresandoDeposito Then ConexBD.GrabacionBD("INSERT INTO Deudas (CodCliente, Importe, Pagado) VALUES (?, 0, ?)", Val(txtnomCliente.Tag & ""), total)
            frmUltVenta = New frmUltimaVenta(posicion, total, cobro.Entrega, cobro.Cambio, cobro.FormaPago, numFactura, posicion, Size)
            frmUltVenta.Show()
        End Using
        If Not ingresandoDeposito Then cmdNuevaVenta_Click(cmdNuevaVenta, EventArgs.Empty)
    End Sub

    ''' <summary>Graba la venta cobrada: su cabecera (facturas_cabecera) y una línea de DETFACTURAS por línea de la venta.</summary>
    Private Function GrabarVenta(ByVal formaPago As String) As Long
        Dim numFactura As Long = dbINTRA.ObtenerUltimoNumFacReal(EmpresaActual) + 1
        ConexBD.GrabacionBD("INSERT INTO facturas_cabecera (Cab_NumFactura, Cab_NumVenta, Cab_FechaFactura, Cab_CodCliente, Cab_FormaPago) VALUES (?, ?, ?, ?, ?)",
                            numFactura, NroVenta, dtpFechaVenta.Value, Val(txtnomCliente.Tag & ""), formaPago)
        For Each fila As DataGridViewRow In grid_Detalles.Rows
            ConexBD.GrabacionBD("INSERT INTO DETFACTURAS (NUMFACTURA, TIPOPRODUCTO, CANTIDAD, CODIGO, PRECIO, TIPOIVA) VALUES (?, ?, ?, ?, ?, ?)",
                                numFactura, fila.Cells(tipo_venta_item.Index).Value, fila.Cells(unidades_item.Index).Value, fila.Cells(codigo_item.Index).Value,
                                fila.Cells(precio_unit_item.Index).Value, fila.Cells(impuesto_item.Index).Value)
        Next
        Return numFactura
    End Function

    ''' <summary>Abre el cajón de la caja (el de la caja textil, 059).</summary>
    Private Sub cmd_Cajetin_Click(sender As Object, e As EventArgs) Handles cmd_Cajetin.Click
        Call New Caja_Textil.Venta(ConexBD).AbrirCajetin(ConexBD, cnnBD)
    End Sub

    ''' <summary>Cambio de empleado: el usuario tecleado (empleados) pasa a ser el de la venta.</summary>
    Private Sub cmd_CambioEmpleado_Click(sender As Object, e As EventArgs) Handles cmd_CambioEmpleado.Click
        Dim usuario As String = InputBox("Usuario", cmd_CambioEmpleado.Text)
        If usuario = "" Then Exit Sub
        Dim id As Long
        Dim nombre As String = Billing.GlobalState.LookupWithId(ConexBD, usuario, id)
        If id < 0 Then Exit Sub
        lbl_Empleado.Text = nombre
        lbl_Empleado.Tag = New BD.Empleados(id, nombre, usuario)
    End Sub
#End Region

#Region "El cliente"
    ''' <summary>Intro busca el cliente por su nombre: el primero que lo contiene pasa al ticket.</summary>
    Private Sub txtnomCliente_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtnomCliente.KeyPress
        If e.KeyChar <> ChrW(Keys.Enter) OrElse txtnomCliente.Text.Length = 0 Then Exit Sub
        e.Handled = True
        Dim lector As DataTableReader = ConexBD.ConsultaBD_DataTableReader("SELECT CODIGO, nombre FROM Clientes WHERE nombre LIKE ? ORDER BY nombre", "%" & txtnomCliente.Text & "%")
        If lector.Read Then
            Dim codigoCli As String = lector("CODIGO").ToString
            txtnomCliente.Text = lector("nombre").ToString
            AsignarClienteAlTicket(codigoCli)
        Else
            MsgBox("El cliente no existe", MsgBoxStyle.Information, Text)
        End If
        lector.Close()
    End Sub

    Private Sub txtnomCliente_Click(sender As Object, e As EventArgs) Handles txtnomCliente.Click
        txtnomCliente.SelectAll()
    End Sub

    Private Sub txtnomCliente_GotFocus(sender As Object, e As EventArgs) Handles txtnomCliente.GotFocus
        txtnomCliente.BackColor = Colorear.ObtenerColor_Foco
    End Sub

    Private Sub txtnomCliente_LostFocus(sender As Object, e As EventArgs) Handles txtnomCliente.LostFocus
        txtnomCliente.BackColor = Colorear.ObtenercolorTextBox
    End Sub

    ''' <summary>Un nombre tecleado aún no es un cliente: el ticket deja el que tenía.</summary>
    Private Sub txtnomCliente_TextChanged(sender As Object, e As EventArgs) Handles txtnomCliente.TextChanged
        If txtnomCliente.Focused Then txtnomCliente.Tag = Nothing
    End Sub

    ''' <summary>Nuevo cliente: la ficha de clientes (030).</summary>
    Private Sub cmdNuevoCliente_Click(sender As Object, e As EventArgs) Handles cmdNuevoCliente.Click
        Using ficha As New Clientes.frmPrincipal(cnnBD, RutaDisco, NombreProc, IdiomaTraduccion)
            ficha.ShowDialog()
        End Using
    End Sub

    ''' <summary>El consumo del cliente del ticket se carga poco después de elegirlo.</summary>
    Private Sub tmrHistorialConsumo_Tick(sender As Object, e As EventArgs) Handles tmrHistorialConsumo.Tick
        tmrHistorialConsumo.Stop()
        CargarHistorialConsumo(New Date(1900, 1, 1), Date.Today)
    End Sub

    ''' <summary>El consumo del cliente entre las fechas del top.</summary>
    Private Sub cmdHistXFechas_Click(sender As Object, e As EventArgs) Handles cmdHistXFechas.Click
        CargarHistorialConsumo(dtpdesdeTop.Value.Date, dtphastaTop.Value.Date)
    End Sub

    Private Sub CargarHistorialConsumo(ByVal desde As Date, ByVal hasta As Date)
        gridConsumo.DataSource = ConexBD.ConsultaBD_DataTable("SELECT c.Cab_NumFactura AS numFac, c.Cab_FechaFactura AS fechaConsumo, d.CANTIDAD AS unidades, " &
            "IIf(d.TIPOPRODUCTO = 1, p.nombre, s.descripcion) AS itemconsumo, d.PRECIO AS precioconsumo, c.Cab_FormaPago AS pago " &
            "FROM ((DETFACTURAS d INNER JOIN facturas_cabecera c ON c.Cab_NumFactura = d.NUMFACTURA) LEFT JOIN prod p ON p.codigo = d.CODIGO) LEFT JOIN servicios s ON s.idServicio = d.CODIGO " &
            "WHERE c.Cab_CodCliente = ? AND c.Cab_FechaFactura >= ? AND c.Cab_FechaFactura < ? ORDER BY c.Cab_FechaFactura DESC",
            Val(txtnomCliente.Tag & ""), desde, hasta.AddDays(1))
    End Sub
#End Region

#Region "Los tops"
    Private Sub cmd_TopServicios_Click(sender As Object, e As EventArgs) Handles cmd_TopServicios.Click
        MostrarTop(lblTopInfoServ, LineaServicio)
    End Sub

    Private Sub cmd_TopProductos_Click(sender As Object, e As EventArgs) Handles cmd_TopProductos.Click
        MostrarTop(lblTopInfoProductos, LineaProducto)
    End Sub

    Private Sub cmd_TopPacks_Click(sender As Object, e As EventArgs) Handles cmd_TopPacks.Click
        MostrarTop(lblTopInfoPacks, LineaPack)
    End Sub

    ''' <summary>Los clientes que más han gastado entre las fechas del top.</summary>
    Private Sub cmd_TopClientes_Click(sender As Object, e As EventArgs) Handles cmd_TopClientes.Click
        MostrarTop(lblTopInfoClientes, ConexBD.ConsultaBD_DataTable("SELECT SUM(d.CANTIDAD * d.PRECIO) AS unidades, cl.nombre AS nombre, c.Cab_CodCliente AS codigo " &
            "FROM (DETFACTURAS d INNER JOIN facturas_cabecera c ON c.Cab_NumFactura = d.NUMFACTURA) INNER JOIN Clientes cl ON cl.CODIGO = c.Cab_CodCliente " &
            "WHERE c.Cab_FechaFactura >= ? AND c.Cab_FechaFactura < ? GROUP BY c.Cab_CodCliente, cl.nombre ORDER BY 1 DESC", dtpdesdeTop.Value.Date, dtphastaTop.Value.Date.AddDays(1)))
    End Sub

    ''' <summary>Los artículos del tipo dado más vendidos entre las fechas del top.</summary>
    Private Sub MostrarTop(ByVal titulo As Label, ByVal tipo As Integer)
        MostrarTop(titulo, ConexBD.ConsultaBD_DataTable("SELECT SUM(d.CANTIDAD) AS unidades, IIf(d.TIPOPRODUCTO = 1, p.nombre, s.descripcion) AS nombre, d.CODIGO AS codigo " &
            "FROM ((DETFACTURAS d INNER JOIN facturas_cabecera c ON c.Cab_NumFactura = d.NUMFACTURA) LEFT JOIN prod p ON p.codigo = d.CODIGO) LEFT JOIN servicios s ON s.idServicio = d.CODIGO " &
            "WHERE d.TIPOPRODUCTO = ? AND c.Cab_FechaFactura >= ? AND c.Cab_FechaFactura < ? GROUP BY d.CODIGO, d.TIPOPRODUCTO, p.nombre, s.descripcion ORDER BY 1 DESC",
            tipo, dtpdesdeTop.Value.Date, dtphastaTop.Value.Date.AddDays(1)))
    End Sub

    ''' <summary>El top sube (tmrTop) y, pasado su tiempo, baja (tmrTopBaja).</summary>
    Private Sub MostrarTop(ByVal titulo As Label, ByVal datos As DataTable)
        For Each etiqueta As Label In {lblTopInfoServ, lblTopInfoProductos, lblTopInfoClientes, lblTopInfoPacks}
            etiqueta.Visible = etiqueta Is titulo
        Next
        gridTops.DataSource = datos
        frTop.Visible = True
        tmrTopBaja.Stop()
        tmrTop.Stop()
        tmrTop.Start()
    End Sub

    Private Sub tmrTop_Tick(sender As Object, e As EventArgs) Handles tmrTop.Tick
        tmrTop.Stop()
        tmrTopBaja.Start()
    End Sub

    Private Sub tmrTopBaja_Tick(sender As Object, e As EventArgs) Handles tmrTopBaja.Tick
        cmdSalirTop_Click(cmdSalirTop, EventArgs.Empty)
    End Sub

    Private Sub cmdSalirTop_Click(sender As Object, e As EventArgs) Handles cmdSalirTop.Click
        tmrTop.Stop()
        tmrTopBaja.Stop()
        frTop.Visible = False
    End Sub
#End Region

#Region "Deuda y depósito"
    ''' <summary>Lo que debe el cliente (Deudas: importe menos lo pagado); si debe algo, la caja lo avisa unos segundos.</summary>
    Private Sub AvisarDeuda(ByVal codCliente As String)
        Dim lector As DataTableReader = ConexBD.ConsultaBD_DataTableReader("SELECT SUM(Importe - Pagado) AS debe FROM Deudas WHERE CodCliente = ?", Val(codCliente))
        Dim debe As Double = If(lector.Read AndAlso Not IsDBNull(lector("debe")), CDbl(lector("debe")), 0)
        lector.Close()
        If debe <= 0 Then Exit Sub
        lblNomClienteDeuda.Text = txtnomCliente.Text
        txtImporteDeuda.Text = FormatNumber(debe, MONEDA_DECIMALES)
        frDeuda.Visible = True
        tmrfinDeuda.Start()
    End Sub

    Private Sub tmrfinDeuda_Tick(sender As Object, e As EventArgs) Handles tmrfinDeuda.Tick
        tmrfinDeuda.Stop()
        frDeuda.Visible = False
    End Sub

    ''' <summary>Cierra el aviso de la deuda.</summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        tmrfinDeuda_Tick(tmrfinDeuda, EventArgs.Empty)
    End Sub

    ''' <summary>Los clientes que deben algo, en la lista del top.</summary>
    Private Sub cmdClientesDeuda_Click(sender As Object, e As EventArgs) Handles cmdClientesDeuda.Click
        tmrfinDeuda.Stop()
        MostrarTop(lblTopInfoClientes, ConexBD.ConsultaBD_DataTable("SELECT SUM(d.Importe - d.Pagado) AS unidades, cl.nombre AS nombre, d.CodCliente AS codigo " &
            "FROM Deudas d INNER JOIN Clientes cl ON cl.CODIGO = d.CodCliente GROUP BY d.CodCliente, cl.nombre HAVING SUM(d.Importe - d.Pagado) > 0 ORDER BY 1 DESC"))
    End Sub

    ''' <summary>Un depósito a cuenta del cliente del ticket: se teclea el importe y se cobra con Button4.</summary>
    Private Sub cmdAddNuevoDeposito_Click(sender As Object, e As EventArgs) Handles cmdAddNuevoDeposito.Click
        If Val(txtnomCliente.Tag & "") <= 0 Then
            MsgBox("Elija antes el cliente del depósito", MsgBoxStyle.Information, Text)
            Exit Sub
        End If
        lblNomCliDinDep.Text = txtnomCliente.Text
        txtValDinDep.Text = ""
        frDindep.Visible = True
        txtValDinDep.Focus()
    End Sub

    ''' <summary>Termina el depósito: el cobro del importe tecleado, que queda pagado a cuenta del cliente (Deudas).</summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If Not IsNumeric(txtValDinDep.Text) OrElse Num(txtValDinDep.Text) <= 0 Then Exit Sub
        ingresandoDeposito = True
        cmdTerminarVenta_Click(cmdTerminarVenta, EventArgs.Empty)
        ingresandoDeposito = False
        frDindep.Visible = False
    End Sub
#End Region

#Region "Avisos y módulos de otros programas"
    ''' <summary>Parpadea el aviso de venta cerrada en modificación mientras se ve.</summary>
    Private Sub tmrModificarVenta_Tick(sender As Object, e As EventArgs) Handles tmrModificarVenta.Tick
        frModificandoCerrada.BackColor = If(frModificandoCerrada.BackColor = ColorFoco, ColorPanelFoco, ColorFoco)
    End Sub

    ''' <summary>El aviso de la promoción se cierra solo, o con su etiqueta.</summary>
    Private Sub tmr_Promo_1_Tick(sender As Object, e As EventArgs) Handles tmr_Promo_1.Tick
        tmr_Promo_1.Stop()
        frPromoAzure.Visible = False
    End Sub

    Private Sub Label33_Click(sender As Object, e As EventArgs) Handles Label33.Click
        tmr_Promo_1_Tick(tmr_Promo_1, EventArgs.Empty)
    End Sub

    ''' <summary>Comprar la promoción es un servicio de pago del fabricante, que no está.</summary>
    Private Sub cmdComprarPromo_Click(sender As Object, e As EventArgs) Handles cmdComprarPromo.Click
        AbrirModuloAusente("Compra de la promoción")
    End Sub

    Private Sub cmdAsistenteIA_Click(sender As Object, e As EventArgs) Handles cmdAsistenteIA.Click
        AbrirModuloAusente("Asistente IA")
    End Sub

    Private Sub cmd_Agenda_Click(sender As Object, e As EventArgs) Handles cmd_Agenda.Click
        AbrirModuloAusente("Agenda")
    End Sub

    Private Sub cmdFichaTecnica_Click(sender As Object, e As EventArgs) Handles cmdFichaTecnica.Click
        AbrirModuloAusente("Ficha técnica")
    End Sub

    Private Shared Sub AbrirModuloAusente(ByVal modulo As String)
        Using ventana As New ModuloAusente(modulo)
            ventana.ShowDialog()
        End Using
    End Sub

    ''' <summary>La información de TicketBAI de la caja: el aviso de TicketBAI de la caja textil (059).</summary>
    Private Sub picInfoTB_Click(sender As Object, e As EventArgs) Handles picInfoTB.Click
        Using aviso As New frmAvisoTicketbai(New Point(Left + 40, Top + 40), New Size(Width \ 2, Height \ 2))
            aviso.ShowDialog()
        End Using
    End Sub
#End Region

End Class
