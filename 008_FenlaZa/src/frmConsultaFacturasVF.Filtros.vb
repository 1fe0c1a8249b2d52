Imports Npgsql

' Los métodos que llaman los ficheros de frmConsultaFacturasVF: la carga de series, filtros y estado del
' código QR, los cargadores de la rejilla por estado del envío (tablas facturas, facturas_anuladas y
' z_factura_emitida_xml), el formato de la rejilla y la factura en PDF.
Partial Public Class frmConsultaFacturasVF

    ''' <summary>Los colores fijos antes de los de la tabla de colores.</summary>
    Private Sub colorearForm()
        grid_Facturas.BackgroundColor = Color.White
        frEspera.BackColor = SystemColors.Info
    End Sub

    ''' <summary>La serie de los filtros es la serie local del emisor (vacía: todas).</summary>
    Private Sub CargarSeries()
        numserie = FuncionesComunes.serieLocal
        filtroSerie2Seleccionado = FuncionesComunes.serieLocal
    End Sub

    ''' <summary>Formatos de fecha de las consultas, sin filtro de estado ni de sucursal; la consulta empieza por facturas.</summary>
    Private Sub CargarFiltros()
        _FormatoFecha = "yyyy-MM-dd"
        formatoFecha = "yyyy-MM-dd"
        filtroFormatoFecha = "\'yyyy-MM-dd\'"
        placeHolder = ""
        tipoComprobante = ""
        codigoFactura = ""
        dsGrid = New DataSet
        BS = New BindingSource
        btnFactura_Click(btnFactura, EventArgs.Empty)
    End Sub

    ''' <summary>El panel del código TicketBAI se abre al pulsar una fila con código; no hay factura en PDF elegida.</summary>
    Private Sub CargarEstadoComprobacionQR()
        Panel1.Visible = False
        existe_pdf = False
        factura_pdf = ""
        filePdf = ""
    End Sub

    Private Sub Cargo_Facturas_Recibidas()
        CargarEnvios("facturas", 1, "correcto")
    End Sub

    Private Sub Cargo_Facturas_Rechazadas()
        CargarEnvios("facturas", 1, "incorrecto")
    End Sub

    Private Sub Cargo_Facturas_Anuladas()
        CargarEnvios("facturas_anuladas", 1, "")
    End Sub

    Private Sub Cargo_Boletas_Recibidas()
        CargarEnvios("facturas", 2, "correcto")
    End Sub

    Private Sub Cargar_Boletas_Rechazadas()
        CargarEnvios("facturas", 2, "incorrecto")
    End Sub

    Private Sub Cargo_Ticket()
        CargarEnvios("facturas", 2, "")
    End Sub

    ''' <summary>
    ''' Añade a la rejilla las facturas (tipofac 1) o tickets (2) de la tabla entre las dos fechas, con el estado de
    ''' su envío a VeriFactu (vacío: cualquiera) y el código de envío de la Agencia, y suma los totales.
    ''' </summary>
    Private Sub CargarEnvios(tabla As String, tipofac As Integer, estado As String)
        Dim sql As String = "SELECT f.numero, f.serie, f.rect_numero, f.fecha, f.tipo_factura, f.nomcliente, f.descuento, f.impuesto, f.total," _
            & " f.estado_vf, f.mensaje_vf, f.qr_web, z.cod_envio_aeat FROM " & tabla & " f" _
            & " LEFT JOIN z_factura_emitida_xml z ON z.cod_factura = CAST(f.numero AS text)" _
            & " WHERE f.tipofac = @tipofac AND f.fecha BETWEEN @desde AND @hasta AND (@estado = '' OR f.estado_vf = @estado) ORDER BY f.numero"
        Dim filas As New DataTable
        Using adaptador As New NpgsqlDataAdapter(sql, Principal.con)
            adaptador.SelectCommand.Parameters.AddWithValue("tipofac", tipofac)
            adaptador.SelectCommand.Parameters.AddWithValue("desde", dpDesde.Value.Date)
            adaptador.SelectCommand.Parameters.AddWithValue("hasta", dpHasta.Value.Date)
            adaptador.SelectCommand.Parameters.AddWithValue("estado", estado)
            adaptador.Fill(filas)
        End Using
        If grid_Facturas.RowCount = 0 Then totalSellado = 0 : totalImpuesto = 0
        For Each fila As DataRow In filas.Rows
            Dim i As Integer = grid_Facturas.Rows.Add()
            Dim celdas = grid_Facturas.Rows(i).Cells
            celdas("Numero").Value = fila("numero")
            celdas("idventasfactura").Value = fila("numero")
            celdas("tip_idven").Value = fila("numero")
            celdas("NumTicket").Value = Texto(fila("serie"))
            celdas("numAbono").Value = Texto(fila("rect_numero"))
            celdas("clave").Value = Texto(fila("cod_envio_aeat"))
            celdas("RefFactura").Value = Texto(fila("serie")) & fila("numero")
            celdas("Mensaje").Value = Texto(fila("mensaje_vf"))
            celdas("FechaVenta").Value = fila("fecha")
            celdas("fecha").Value = Texto(fila("fecha"))
            celdas("Tipo").Value = Texto(fila("tipo_factura"))
            celdas("NomCliente").Value = Texto(fila("nomcliente"))
            celdas("Descuento").Value = Numero0(fila("descuento"))
            celdas("Impuesto").Value = Numero0(fila("impuesto"))
            celdas("total").Value = Numero0(fila("total"))
            celdas("TipoEnvio").Value = If(tabla = "facturas_anuladas", "anulada", Texto(fila("estado_vf")))
            celdas("cerrado").Value = ""
            celdas("QR_web").Value = Texto(fila("qr_web"))
            If Texto(fila("estado_vf")) = "incorrecto" Then grid_Facturas.Rows(i).DefaultCellStyle.BackColor = Color.LightSalmon
            totalImpuesto += Numero0(fila("impuesto"))
            totalSellado += Numero0(fila("total"))
        Next
        ConfigureGrid()
        lblTotal.Text = Format(totalSellado, "0.00")
        lblTotalImpuestos.Text = Format(totalImpuesto, "0.00")
    End Sub

    Private Shared Function Texto(valor As Object) As String
        Return If(IsDBNull(valor), "", CStr(valor))
    End Function

    Private Shared Function Numero0(valor As Object) As Double
        Return If(IsDBNull(valor), 0, CDbl(valor))
    End Function

    ''' <summary>Importes con dos decimales y columnas a su contenido.</summary>
    Private Sub ConfigureGrid()
        For Each columna As DataGridViewColumn In grid_Facturas.Columns
            If columna.ValueType Is GetType(Double) OrElse {"Descuento", "Impuesto", "total"}.Contains(columna.Name) Then
                columna.DefaultCellStyle.Format = "N2"
                columna.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End If
        Next
        grid_Facturas.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells
    End Sub

    Private Sub aplicarParametrosDataGrid()
        ConfigureGrid()
    End Sub

    ''' <summary>Abre la factura en PDF con el programa del sistema.</summary>
    Private Sub verfacturapdf()
        If IO.File.Exists(filePdf) Then Process.Start(filePdf)
    End Sub
End Class
