' Lo que el código de la caja llama de su propio formulario: cargar salones y mesas en
' sus paneles táctiles, usar una mesa, mostrar la venta de una mesa, añadir un producto encontrado, limpiar la
' pantalla, los pedidos remotos y la tableta. Con las consultas y la forma de frmCombinarMesa (salones y
' mesas) y de CashDeskHelpers (paneles); lo que lee textos ocultos sigue leyéndolos.
Imports PanelTactil2017
Imports App.CashDeskHelpers

Partial Class frmCaja
    ''' <summary>Identificador de esta caja en los pedidos remotos: disco y procesador.</summary>
    Friend ReadOnly Property codigo_unico_caja As String
        Get
            Return BranchCode & LicenseSerial
        End Get
    End Property

    ''' <summary>Estado del cierre de turno que se publica con los pedidos remotos.</summary>
    Friend estado_cierre_turno As String = ""

    ''' <summary>La sincronización de pedidos remotos solo está activa con un cliente de Firebase.</summary>
    Friend Function SincronizacionActiva() As Boolean
        Return _firebaseClient IsNot Nothing
    End Function

    ''' <summary>Quita la escucha de Firebase, si la hay.</summary>
    Private Sub QuitarEscuchadorFireBase()
        If _eventStream IsNot Nothing Then
            _eventStream.Dispose()
            _eventStream = Nothing
        End If
        _isStreamActive = False
    End Sub

    ''' <summary>Tras recibir pedidos, vuelve a mostrar la venta de la mesa en uso.</summary>
    Friend Sub ActualizarGridPedido()
        Dim mesa As LinkRecord = TryCast(lbl_mesa.Tag, LinkRecord)
        If mesa IsNot Nothing Then MostrarVenta(mesa.Code)
    End Sub

    ''' <summary>
    ''' Avisa a las tabletas (comanderos Android) de que hay pedidos nuevos: el botón de la tableta queda marcado
    ''' hasta que se sincroniza. Las tabletas son equipos que aquí no están.
    ''' </summary>
    Friend Sub ExportarPedidos()
        btnTablet.Tag = Date.Now
    End Sub

    ''' <summary>Con la escucha activa, el pedido se guarda para la nube en lugar de exportarse.</summary>
    Friend Sub GuardarFicheroGD()
        ExportarPedidos()
    End Sub

    ''' <summary>Deja la caja sin mesa ni venta: rejilla vacía y total a cero.</summary>
    Public Sub LimpiarPantalla()
        grid_Detalles.Rows.Clear()
        txt_totalventa.Text = FormatNumber(0, RoundingDigits)
        lbl_mesa.Text = ""
        lbl_mesa.Tag = Nothing
        txt_totalventa.Tag = 0
        lblCliTelefonico.Visible = False
        CurrentSaleNumber = -1
    End Sub

    ''' <summary>Salones visibles en su panel táctil (misma consulta que frmCombinarMesa).</summary>
    Public Sub cargarsalones(ByVal recargar As Boolean)
        Dim lista As New List(Of Object)
        Dim dt As DataTableReader = Connection2.ConsultaBD_DataTableReader("Select ID,valor,tipoCta,color,descripcion,disponible from Salones where Visible=True order by orden asc")
        While dt.Read
            Dim colorSalon As Color = Color.White
            If dt("color").ToString.Length > 0 Then colorSalon = Color.FromArgb(255, Color.FromArgb(CInt(dt("color"))))
            Dim salon As New ReportRow(dt("ID"), dt("valor"), "", dt("tipoCta"), dt("color").ToString, dt("descripcion").ToString, dt("disponible"))
            objPanel_salones = CreateLabeledPanel(salon, dt("valor").ToString, "", color_marcoboton, LetterColor, colorSalon, Color.Transparent, dt("descripcion").ToString, True, 14, FontStyle.Bold)
            AddHandler objPanel_salones.ClickBoton, AddressOf SalonElegido
            lista.Add(objPanel_salones)
        End While
        dt.Close()
        lblNigunSalon.Visible = lista.Count = 0
        Panel_tactil_salones.MostrarLista(lista)
    End Sub

    Private Sub SalonElegido(ByVal sender As Object, ByVal contenedor As ObjetoPanel)
        Dim salon As ReportRow = DirectCast(contenedor.Valor, ReportRow)
        lbl_salon.Tag = salon.Code
        lbl_salon.Text = salon.Name
        lblNomSalon.Text = salon.Name
        MostrarPanelMesas()
    End Sub

    ''' <summary>Mesas del salón elegido (tabla numeros), con el color de su estado.</summary>
    Public Sub MostrarPanelMesas()
        Dim lista As New List(Of Object)
        Dim sql As String = "Select num,nombre,codigo,cuenta,color,numcomensales from numeros"
        Dim valores As New List(Of Object)
        If lbl_salon.Tag IsNot Nothing AndAlso CStr(lbl_salon.Tag) <> "0" Then
            sql &= " where Salon = ?"
            valores.Add(Val(lbl_salon.Tag))
        End If
        sql &= " Order by num asc"
        Dim dt As DataTableReader = Connection2.ConsultaBD_DataTableReader(sql, valores.ToArray)
        While dt.Read
            Dim cuenta As String = IIf(IsDBNull(dt("cuenta")), ClientAddress, dt("cuenta").ToString)
            Dim colorMesa As Color = If(cuenta <> "" AndAlso cuenta <> ClientAddress, Color.LightBlue, Color.LightGreen)
            Dim mesa As New LinkRecord(dt("codigo").ToString, dt("nombre").ToString, "", CInt(Val(dt("color").ToString)), cuenta)
            objPanel_mesas = CreateLabeledPanel(mesa, dt("num").ToString, "", color_marcoboton, LetterColor, colorMesa, Color.Transparent, dt("nombre").ToString, True, 14, FontStyle.Bold)
            AddHandler objPanel_mesas.ClickBoton, AddressOf MesaElegida
            lista.Add(objPanel_mesas)
        End While
        dt.Close()
        PanelTactilMesas.Visible = True
        PanelTactilMesas.MostrarLista(lista)
    End Sub

    Private Sub MesaElegida(ByVal sender As Object, ByVal contenedor As ObjetoPanel)
        UsoMesa(DirectCast(contenedor.Valor, LinkRecord))
    End Sub

    ''' <summary>Pone la mesa en uso: su nombre, su cuenta y la venta que tenga abierta.</summary>
    Friend Sub UsoMesa(ByVal mesa As LinkRecord)
        LimpiarPantalla()
        lbl_mesa.Tag = mesa
        lbl_mesa.Text = mesa.Url
        MostrarVenta(mesa.Code)
    End Sub

    ''' <summary>Las líneas de la venta abierta de una cuenta (Temporal_Ventas) en la rejilla, y su total.</summary>
    Public Sub MostrarVenta(ByVal numVenta As Object)
        grid_Detalles.Rows.Clear()
        Dim total As Double = 0
        Dim dt As DataTableReader = Connection2.ConsultaBD_DataTableReader("Select * from Temporal_Ventas where NumFactura = ? Order By ID", Val(numVenta))
        If dt IsNot Nothing Then
            While dt.Read
                Dim fila As Integer = grid_Detalles.Rows.Add()
                grid_Detalles.Rows(fila).Cells("unidades_item").Value = dt("Cantidad")
                grid_Detalles.Rows(fila).Cells("nombre_item").Value = dt("Nombre")
                grid_Detalles.Rows(fila).Cells("precio_unit_item").Value = dt("PVPIva")
                grid_Detalles.Rows(fila).Cells("TotalConDescuento").Value = CDbl(dt("Cantidad")) * CDbl(dt("PVPIva"))
                grid_Detalles.Rows(fila).Cells("codigo_item").Value = dt("Tecla")
                total += CDbl(dt("Cantidad")) * CDbl(dt("PVPIva"))
            End While
            dt.Close()
        End If
        CurrentSaleNumber = CLng(Val(numVenta))
        txt_totalventa.Tag = total
        txt_totalventa.Text = FormatNumber(total, RoundingDigits)
    End Sub

    ''' <summary>Añade a la rejilla el producto encontrado (por código o en la búsqueda) y suma el total.</summary>
    Public Sub MostrarResultado(ByVal resultado As Object)
        Dim item As ReadingRecord = TryCast(resultado, ReadingRecord)
        If item Is Nothing Then Exit Sub
        Dim fila As Integer = grid_Detalles.Rows.Add()
        grid_Detalles.Rows(fila).Cells("unidades_item").Value = 1
        grid_Detalles.Rows(fila).Cells("nombre_item").Value = item.Remark
        grid_Detalles.Rows(fila).Cells("precio_unit_item").Value = item.Minimum
        grid_Detalles.Rows(fila).Cells("TotalConDescuento").Value = item.Minimum
        txt_totalventa.Tag = CDbl(txt_totalventa.Tag) + item.Minimum
        txt_totalventa.Text = FormatNumber(txt_totalventa.Tag, RoundingDigits)
    End Sub

    ''' <summary>Cliente de barra: una cuenta nueva en el salón dado, que queda en uso.</summary>
    Public Sub nuevoClienteBarra(ByVal codSalon As Object)
        Dim num As Long = getnumerocomanda(CStr(codSalon), _cashierName, Date.Now.ToShortTimeString)
        UsoMesa(New LinkRecord(CStr(num), _cashierName, "", CInt(Val(codSalon)), ClientAddress))
    End Sub

    ''' <summary>Tras un cobro parcial, vuelve a cargar lo que queda por cobrar de la mesa.</summary>
    Public Sub ComprobarPagoParcial()
        If _lastUpdateTicks > 0 Then MostrarVenta(_lastUpdateTicks)
    End Sub

    ''' <summary>Coloca el panel de salones y mesas (diseñado fuera de la ventana) sobre el de productos.</summary>
    Public Sub ColocarPaneles()
        panel_salones.Location = New Point(0, Paneles_menu.Bottom - panel_salones.Height)
        panel_salones.Visible = True
        panel_salones.BringToFront()
        PanelTactilMesas.Visible = True
        PanelTactilMesas.BringToFront()
    End Sub

    ''' <summary>Pasa al salón de reservas.</summary>
    Public Sub ActivacionP_Reservas()
        ActivarSalonP_Reserva()
    End Sub

    ''' <summary>Vuelve a la caja desde la vista de mesas.</summary>
    Private Sub btnVolverCaja_Click(sender As Object, e As EventArgs)
        panel_caja.BringToFront()
    End Sub
End Class

''' <summary>Un trabajo de impresión remoto leído de Firebase: su clave, sus datos y su marca de tiempo.</summary>
Friend Class OrderRecord
    Public key As String
    Public datos As String
    Public ts As Long
End Class

Partial Class frmCaja
    ' Botones de la caja que abren las demás ventanas de la parte, con la forma en que cada una se crea.


    Private Sub CargarCaja(sender As Object, e As EventArgs) Handles Me.Load
        gFactura = New Venta(Connection2)
        LimpiarPantalla()
        ColocarPaneles()
        cargarsalones(False)
        Dim primero As DataTableReader = Connection2.ConsultaBD_DataTableReader("Select Min(Codigo) from Empleados")
        If primero.Read AndAlso Not IsDBNull(primero(0)) Then ElegirEmpleado(CLng(primero(0)))
        primero.Close()
    End Sub

    ''' <summary>Ya a la vista, la caja carga su configuración: negocio, series, permisos y licencia.</summary>
    Private Sub CargarConfiguracion(sender As Object, e As EventArgs) Handles Me.Shown
        ' Mono lanza Shown dentro de Show, fuera del bucle de mensajes: el error va, como en .NET, al manejador del programa.
        Try
            LoadConfiguration(Connection2, BranchCode & LicenseSerial)
        Catch ex As Exception
            Application.OnThreadException(ex)
        End Try
    End Sub

    Private Sub bt_salir_caja_Click(sender As Object, e As EventArgs) Handles bt_salir_caja.Click
        Close()
    End Sub

    Private Sub bt_cobrar_Click(sender As Object, e As EventArgs) Handles bt_cobrar.Click
        Dim cobro As New frmCobrar(New Point(Left, Top), New Size(Width, Height), CDbl(txt_totalventa.Tag), lbl_Empleado.Tag)
        If cobro.ShowDialog() = DialogResult.OK Then LimpiarPantalla()
    End Sub

    Private Sub bt_opciones_Click(sender As Object, e As EventArgs) Handles bt_opciones.Click
        Dim opciones As New frmOpcionesCaja(New Point(Left, Top), New Size(Width, Height), lbl_Empleado.Tag, CInt(Val(CStr(lbl_salon.Tag))), lblNomSalon.Text, lbl_mesa.Tag)
        opciones.ShowDialog()
    End Sub

    Private Sub btnJuntarCuentas_Click(sender As Object, e As EventArgs) Handles btnJuntarCuentas.Click
        Dim combinar As New frmCombinarMesa(New Point(Left, Top), New Size(Width, Height), lbl_Empleado.Tag, lbl_mesa.Tag, lblNomSalon.Text)
        If combinar.ShowDialog() = DialogResult.OK Then MostrarPanelMesas()
    End Sub

    Private Sub bt_obspedido_Click(sender As Object, e As EventArgs) Handles bt_obspedido.Click
        Dim observaciones As New FrmObservacionesCocina(New Point(Left, Top), New Size(Width, Height), lbl_mesa.Text, lbl_salon.Text, CStr(CurrentSaleNumber), lbl_Empleado.Text, txt_totalventa)
        observaciones.ShowDialog()
    End Sub

    Private Sub grid_Detalles_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_Detalles.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim lupa As New frmLupa(New Point(Left, Top), New Size(Width, Height), grid_Detalles.Rows(e.RowIndex), txt_totalventa)
        lupa.ShowDialog()
    End Sub
End Class

Partial Class frmCaja
    ''' <summary>Pulsar el nombre de la mesa en uso permite cambiarlo (frmNombreMesa).</summary>
    Private Sub lbl_mesa_Click(sender As Object, e As EventArgs) Handles lbl_mesa.Click
        If lbl_mesa.Tag Is Nothing Then Exit Sub
        Dim nombre As New frmNombreMesa(New Point(Left, Top), New Size(Width, Height), lbl_Empleado.Tag, lbl_mesa.Tag)
        If nombre.ShowDialog() = DialogResult.OK Then MostrarPanelMesas()
    End Sub
End Class

Partial Class frmCaja
    ''' <summary>SALONES vuelve a mostrar el panel de salones, recargado.</summary>
    Private Sub btnVerSalones_Click(sender As Object, e As EventArgs) Handles btnVerSalones.Click
        ColocarPaneles()
        cargarsalones(True)
    End Sub
End Class

Partial Class frmCaja
    ''' <summary>Los empleados (Empleados), uno por mosaico, en el orden de su código.</summary>
    Private Function PanelesEmpleados() As List(Of Object)
        Dim lista As New List(Of Object)
        Dim dt As DataTableReader = Connection2.ConsultaBD_DataTableReader("Select Codigo, Nombre from Empleados order by Codigo")
        While dt.Read
            objPanel_empleados = CreateLabeledPanel(dt("Codigo"), "", "", color_marcoboton, LetterColor, Color.White, Color.Transparent, dt("Nombre").ToString, True, 14, FontStyle.Bold)
            AddHandler objPanel_empleados.ClickBoton, AddressOf EmpleadoElegido
            lista.Add(objPanel_empleados)
        End While
        dt.Close()
        Return lista
    End Function

    ''' <summary>EMPLEADOS muestra los empleados en el panel de los salones.</summary>
    Private Sub btnVerEmpleados_Click(sender As Object, e As EventArgs) Handles btnVerEmpleados.Click
        ColocarPaneles()
        Panel_tactil_salones.MostrarLista(PanelesEmpleados())
    End Sub

    Private Sub EmpleadoElegido(ByVal sender As Object, ByVal contenedor As ObjetoPanel)
        ElegirEmpleado(CLng(contenedor.Valor))
    End Sub

    ''' <summary>
    ''' El empleado pulsado (al cargarse, el de código más bajo) pasa a ser el de la caja: sus datos en lbl_Empleado.Tag,
    ''' los que la caja da a sus ventanas; después vuelven los salones.
    ''' </summary>
    Private Sub ElegirEmpleado(ByVal codigo As Long)
        Dim empleado As ItemDetails = gFactura.ObtenerEmpleadoXCodigo(Connection2, codigo)
        lb_codigoempleado.Text = empleado.Code
        lbl_Empleado.Text = empleado.Name
        lbl_Empleado.Tag = empleado
        cargarsalones(True)
    End Sub
End Class
