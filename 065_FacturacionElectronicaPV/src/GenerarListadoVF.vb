' Builds the rows of a work-order distribution listing for one sale and records matching values in
' a local listing table. The single method reads through the connection in three passes: it totals
' the sale's line items and takes supply codes, then reads the sale header's address and dates,
' then turns each print-point header row into one DatosListados entry. The caller sets the sale
' number, the budget-or-sale switch, the print point and the processed flag in the public fields
' before calling, and reads the result from listaResultado.
Imports System.Data.SqlClient
Imports System.Web
Imports System.Math

Partial Public Class GenerarListadoVF

    ''' <summary>
    ''' Runs every query and the local update, so it must be set before the method is called.
    ''' </summary>
    Private conexion As ConexionNet
    Dim cadenaEmpresa As String
    Dim cadenaTienda As String
    ''' <summary>
    ''' Overwritten on each call with the result of ObtenerSiEsMovilidad for the chosen schema and
    ''' sale.
    ''' </summary>
    Dim tipoImpresion As Boolean

    ''' <summary>
    ''' Replaced by a new list on each call, which is empty when no print-point header rows match.
    ''' </summary>
    Public listaResultado As List(Of DatosListados)
    Public NumeroVentaImprimir As Long
    Public esPresupuesto As Boolean
    ''' <summary>
    ''' Filters the line query only when greater than zero, but the final header query always
    ''' filters on it.
    ''' </summary>
    Friend idImpresionPuntoVenta As Integer
    ''' <summary>
    ''' Compared with procesado_ci on the line items when a print point is given, and always on the
    ''' sale header.
    ''' </summary>
    Friend soloArticulosCI_Procesados As Integer

    Public esOrdenTrabajo As Boolean

    Sub CrearListadoOrdenTrabajoDistribucion()
        esOrdenTrabajo = True
        Dim accesoBBDD = cadenaEmpresa
        Dim mov_c As Boolean = False


        Dim listaResultadoF As New List(Of DatosListados)
        Dim Consulta As String = ""
        Dim importe As Double = 0
        Dim importeTotal As Double = 0
        Dim importeAgrupado As Double = 0
        Dim importeIva As Double = 0
        Dim fecha As Date = Now
        Dim numDoc As String = ""
        Dim direccion As String = ""
        Dim porcentajeIva As Double = 0
        Dim fechaVenta As String = ""
        Dim detalleImputacion As String = ""
        Dim codigoCliente As Long = 0
        Dim codigoAnterior As Long = 0
        Dim fechaEntrada As Date = Nothing
        Dim fechaSalida As Date
        Dim dataR_R As DataTableReader
        Dim schema As String = "PresupuestosAccesoDatos"
        Dim schemaCI As String = "PresupuestosCentroImpresion"

        ' Budgets read from the Presupuestos databases, and sales read from AccesoDatos and
        ' CentroImpresion.
        If Not esPresupuesto Then
            schema = "AccesoDatos"
            schemaCI = "CentroImpresion"
        End If
        'cogemos los datos de la tabla de ventas
        Dim fechaVentaCIV = "GETDATE()"
        If UCase(cadenaTienda) = "CENTROIMPRESION" Then fechaVentaCIV = "d.fecha_registro"
        tipoImpresion = ObtenerSiEsMovilidad(schema, NumeroVentaImprimir)

        Consulta = " SELECT " & schemaCI & ".dbo.cabeceraVentas.numDoc, " & schemaCI & ".dbo.VentasD_articulosSeparadas.precioTotalSinIVA AS PrecioSinIva, " & schemaCI &
                   ".dbo.clientes.codigoSuministro, " & schemaCI & ".dbo.clientes.codigoSuministroAnterior FROM " & schemaCI & ".dbo.cabeceraVentas INNER JOIN " & schemaCI &
                   ".dbo.VentasD_articulosSeparadas ON " & schemaCI & ".dbo.VentasD_articulosSeparadas.numDoc = " & schemaCI & ".dbo.cabeceraVentas.numDoc LEFT OUTER JOIN " & schemaCI &
                   ".dbo.clientes ON " & schemaCI & ".dbo.clientes.codigoCliente = " & schemaCI & ".dbo.cabeceraVentas.numDoc_imputacion"
        ' For sales only, these joins keep just the line items that have a matching print-centre
        ' sale line and header.
        If Not esPresupuesto Then
            Consulta += " INNER JOIN centroImpresion_T_Ventas_Lineas ll ON ll.id_venta_linea = VentasD_articulosSeparadas.id_venta_linea " &
                        " INNER JOIN centroImpresion_T_Cabecera_Venta cc ON cc.id_T_Cabecera_Venta = ll.id_T_Cabecera_Venta "
        End If
        Consulta = Consulta & " WHERE " & schemaCI & ".dbo.VentasD_articulosSeparadas.numDoc IS NOT NULL AND " & schemaCI & ".dbo.cabeceraVentas.numDoc = " & NumeroVentaImprimir
        If idImpresionPuntoVenta > 0 Then
            Consulta = Consulta & " AND " & schemaCI & ".dbo.cabeceraVentas.impresion_punto_venta = " & idImpresionPuntoVenta
            Consulta = Consulta & " AND " & schemaCI & ".dbo.VentasD_articulosSeparadas.procesado_ci = " & soloArticulosCI_Procesados
        End If

        dataR_R = conexion.ConsultaBD_DataTableReader(Consulta)
        While dataR_R.Read
            ' Despite its name, this holds the sum of the line prices without VAT, so lines of 100
            ' and 50 give 150.
            porcentajeIva += dataR_R.Item("PrecioSinIva")
            ' Each row overwrites these values, so the last row read supplies the document number
            ' and both supply codes, with a null code giving 0.
            fechaVenta = dataR_R.Item("numDoc")
            codigoCliente = IIf(IsDBNull(dataR_R.Item("codigoSuministro")), 0, dataR_R.Item("codigoSuministro"))
            codigoAnterior = IIf(IsDBNull(dataR_R.Item("codigoSuministroAnterior")), 0, dataR_R.Item("codigoSuministroAnterior"))
        End While
        dataR_R.Close()

        Consulta = " SELECT TOP 1 " & schema & ".dbo.cabeceraVentas.direccion, " & schema & ".dbo.cabeceraVentas.fechaVenta, " & schema &
                   ".dbo.cabeceraVentas.fechaSalida FROM " & schema & ".dbo.cabeceraVentas LEFT OUTER JOIN " & schema & ".dbo.clientes ON " & schema &
                   ".dbo.clientes.codigoCliente = " & schema & ".dbo.cabeceraVentas.numDoc_imputacion WHERE " & schema & ".dbo.cabeceraVentas.numDoc = " & NumeroVentaImprimir
        ' This filter applies even when idImpresionPuntoVenta is 0, unlike the line filter above.
        Consulta = Consulta & " AND " & schema & ".dbo.cabeceraVentas.procesado_ci = " & soloArticulosCI_Procesados
        dataR_R = conexion.ConsultaBD_DataTableReader(Consulta)
        ' With no matching header row, the address stays empty and both dates keep their default
        ' values.
        If dataR_R.Read Then
            detalleImputacion = dataR_R.Item("direccion")
            fechaEntrada = dataR_R.Item("fechaVenta")
            ' A null exit date falls back to the current time.
            fechaSalida = IIf(IsDBNull(dataR_R.Item("fechaSalida")), Now, dataR_R.Item("fechaSalida"))
        End If
        dataR_R.Close()

        ' No schema prefix is used, so the table resolves in the connection's default database.
        Consulta = "select id_T_Cabecera_Venta, imputacion_Cliente, numDoc, PrecioSinIva, matricula_cliente, desc_marca, desc_modelo, importeTotal, nombre from centroImpresion_T_Cabecera_Venta where impresion_punto_venta= " & idImpresionPuntoVenta
        dataR_R = conexion.ConsultaBD_DataTableReader(Consulta)
        While dataR_R.Read
            Dim dato As New DatosListados
            dato.Numerico1 = NumeroVentaImprimir
            dato.Texto18 = dataR_R.Item("imputacion_Cliente")
            dato.Texto19 = dataR_R.Item("numDoc")
            dato.Numerico3 = dataR_R.Item("PrecioSinIva")
            dato.Numerico2 = porcentajeIva
            ' This is the row's price times the line total, so a price of 2 with a total of 150
            ' gives 300.
            dato.Numerico4 = dataR_R.Item("PrecioSinIva") * porcentajeIva
            dato.Texto22 = "I.V.A. INCLUIDO"
            dato.Texto21 = fechaVenta
            dato.Texto8 = detalleImputacion
            dato.Numerico5 = codigoCliente
            dato.Numerico6 = codigoAnterior
            dato.Fecha1 = fechaEntrada
            dato.Texto23 = Format(fechaSalida, "dd/MM/yyyy")
            Dim consultaInsert As String = IIf(IsDBNull(dataR_R.Item("matricula_cliente")), "", dataR_R.Item("matricula_cliente")) & ";" &
                                IIf(IsDBNull(dataR_R.Item("desc_marca")), "", dataR_R.Item("desc_marca")) & ";" &
                                IIf(IsDBNull(dataR_R.Item("desc_modelo")), "", dataR_R.Item("desc_modelo"))

            Dim importeIF As Double = dataR_R.Item("importeTotal")
            ' The stored amount is the row's importeTotal minus that product, so 400 gives 100.
            ' The invariant culture keeps '.' as the decimal separator inside the SQL text, and
            ' single quotes in the name are doubled.
            Dim resultado As Integer = conexion.Update_BD_Local("LC_LISTADO_SELECCION_10", "", False, "campo08_numA=" & Convert.ToString(importeIF - dataR_R.Item("PrecioSinIva") * porcentajeIva, System.Globalization.CultureInfo.InvariantCulture) & ", ",
                                                                 "campo17_texto1='" & Replace(Convert.ToString(dataR_R.Item("nombre")), "'", "''") & "'", False, "", "", "", -1)

            listaResultadoF.Add(dato)
        End While
        ' Publishes the rows only after every print-point header row has been processed.
        listaResultado = listaResultadoF
    End Sub

End Class
