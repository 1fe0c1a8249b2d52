' Loads sales invoices into grid_Facturas from facturas_venta_cab joined to sucursales, filtered
' by the dpDesde–dpHasta emission-date range and capped at the 1000 newest rows. Consulta and
' Consulta2 read rows one at a time through bd, write grid cells by column name, colour each row
' by its SRI status and ask ObtenerDatosFacturaRectificativaTemp_F for the total and retention
' shown. Consulta2 keeps only invoices that have a matching facturas_contingencia row and shows
' the modified-number column instead of the invoice number. Consulta3 instead binds the grid to
' dsGrid, filled through an Npgsql adapter on con. All three then call ConfigureGrid and centre
' most column headers.
Imports ConexionBD
Imports Npgsql
Imports System.Security.Cryptography.X509Certificates
Imports FenlaZa.Configuracion
Imports System.Xml.Serialization
Imports Microsoft.Reporting.WinForms
Imports ComprobacionQR_PG
Imports ThoughtWorks.QRCode.Codec
Imports System.Drawing

Partial Public Class frmConsultaFacturasVF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilt from scratch at the start of each query method, so it always holds the SQL text of
    ''' the most recent load.
    ''' </summary>
    Dim querySQL As String
    ''' <summary>
    ''' Reset and refilled by Consulta3 before being bound as the grid's DataSource; it must already
    ''' be instantiated when Consulta3 runs, because Reset is called on it directly.
    ''' </summary>
    Dim dsGrid As DataSet
    ''' <summary>
    ''' Not assigned by any method here; whatever value it holds is passed to
    ''' ObtenerDatosFacturaRectificativaTemp_F for every row read.
    ''' </summary>
    Dim enviadoSRI As Boolean
    ''' <summary>
    ''' Format string applied to both date pickers; the result is placed inside single quotes in the
    ''' WHERE clause, so it has to produce a date literal the database accepts.
    ''' </summary>
    Friend formatoFecha As String
    ''' <summary>
    ''' Comma-separated list placed verbatim inside IN (...) by Consulta and Consulta2; an empty
    ''' string means no branch filter. It must not be Nothing, since .Length is read.
    ''' </summary>
    Dim placeHolder As String

    ''' <summary>
    ''' Plain load without the contingency join; the three webservice columns are selected as NULL,
    ''' so their cells always end up as empty strings.
    ''' </summary>
    Private Sub Consulta()

        ' The column list mirrors the one in Consulta2, constant action columns included, so both
        ' loads return the same shape; only some of these columns are read back below.
        querySQL = "SELECT s_nombre_sucursal " _
                    + ", fv_numero_factura " _
                    + ", fv_fecha_emision " _
                    + ", fv_razon_social_comprador " _
                    + ", fv_subtotal " _
                    + ", fv_impuestos " _
                    + ", fv_total " _
                    + ", fv_motivo_rechazo " _
                    + ", 'enviar_sri' as accion_sri " _
                    + ", 'modificar_motivo' as accion_motivo " _
                    + ", 'modificar_fecha' as accion_fecha " _
                    + ", 'modificar_agencia' as accion_agencia " _
                    + ", 'generar_rtf_html' as generar_rtf_html " _
                    + ", 'array' as array " _
                    + ", '-' as email " _
                    + ", fv_numero_factura as numero_factura_modificada " _
                    + ", 0.00 as total_ret " _
                    + ", fv_estado_sri as estado_sri " _
                    + ", fv_estado_sri " _
                    + ", fv_estado_correo " _
                    + ", fv_clave_acceso " _
                    + ", fv_motivo_modificacion " _
                    + ", NULL as fc_fecha_hora_envio_ws " _
                    + ", NULL as fc_estado_ws " _
                    + ", NULL as fc_autorizacion_ws " _
                    + ", c_direccion_sucursal " _
                    + ", fv_id_factura " _
                    + " FROM facturas_venta_cab" _
                    + " INNER JOIN sucursales on s_id_sucursal = fv_id_sucursal" _
                    + " WHERE fv_fecha_emision >= '" + Format(dpDesde.Value, formatoFecha) + "'" _
                    + " AND fv_fecha_emision <= '" + Format(dpHasta.Value, formatoFecha) + "'"

        ' Optional branch filter; when placeHolder is empty the query covers every branch.
        If placeHolder.Length > 0 Then
            querySQL = querySQL + " AND fv_id_sucursal IN (" + placeHolder + ")"
        End If
        ' Sorting before LIMIT keeps the newest invoices: if 1500 rows match, only the 1000 latest
        ' by date, then by invoice number, are returned.
        querySQL = querySQL + " ORDER BY fv_fecha_emision DESC, fv_numero_factura DESC LIMIT 1000"

        Dim dr As DataTableReader = bd.ConsultaBD_DataTableReader(querySQL)
        While dr.Read()

            ' Rows.Add returns the index of the new row, and every cell write in this iteration
            ' goes through that index.
            Dim row As Integer = grid_Facturas.Rows.Add()
            Dim ec As Double = IIf(IsDBNull(dr("fv_estado_correo")) = True, 0, dr("fv_estado_correo"))

            grid_Facturas.Rows.Item(row).Cells("fv_numero_factura").Value = dr("fv_numero_factura")

            ' DBNull values are turned into empty strings before they reach the cell.
            grid_Facturas.Rows.Item(row).Cells("fc_fecha_hora_envio_ws").Value = IIf(IsDBNull(dr("fc_fecha_hora_envio_ws")) = True, "", dr("fc_fecha_hora_envio_ws"))
            grid_Facturas.Rows.Item(row).Cells("fc_estado_ws").Value = IIf(IsDBNull(dr("fc_estado_ws")) = True, "", dr("fc_estado_ws"))
            grid_Facturas.Rows.Item(row).Cells("fc_autorizacion_ws").Value = IIf(IsDBNull(dr("fc_autorizacion_ws")) = True, "", dr("fc_autorizacion_ws"))

            '[20-MAY-2023]
            Dim strEstadoSRI As String = IIf(IsDBNull(dr("fv_estado_sri")) = True, "", dr("fv_estado_sri"))

            ' Case-insensitive match: a status such as "Autorizado" is normalised to "AUTORIZADO"
            ' and the row turns light yellow. Any other non-empty status turns it light salmon,
            ' and an empty or null status leaves the default colour.
            If strEstadoSRI.Length > 0 Then
                If strEstadoSRI.ToLower.Contains("autorizado") = True Then
                    strEstadoSRI = "AUTORIZADO"
                    grid_Facturas.Rows.Item(row).DefaultCellStyle.BackColor = Color.LightYellow

                Else
                    grid_Facturas.Rows.Item(row).DefaultCellStyle.BackColor = Color.LightSalmon
                End If
            End If

            Dim valorOriginalRet As Double = 0.0
            Dim vacio_ As Double = 0.0
            Dim valorOriginal As Double

            ' valorOriginal is passed before it has been assigned, so it is 0 on entry; the
            ' function's return value then replaces it. valorOriginalRet is written to
            ' TotalRetencion afterwards, so it shows whatever the call leaves in it, 0.0 if it is
            ' unchanged.
            valorOriginal = ObtenerDatosFacturaRectificativaTemp_F(bd, dr("fv_id_factura"), valorOriginalRet, valorOriginal, vacio_, enviadoSRI)

            ' Here the normalised status is stored, so authorised rows read "AUTORIZADO" whatever
            ' text the database holds.
            grid_Facturas.Rows.Item(row).Cells("fv_estado_sri").Value = strEstadoSRI
            grid_Facturas.Rows.Item(row).Cells("c_direccion_sucursal").Value = IIf(IsDBNull(dr("c_direccion_sucursal")) = True, "", dr("c_direccion_sucursal"))

            grid_Facturas.Rows.Item(row).Cells("fv_clave_acceso").Value = IIf(IsDBNull(dr("fv_clave_acceso")) = True, "", dr("fv_clave_acceso"))
            grid_Facturas.Rows.Item(row).Cells("fv_motivo_modificacion").Value = IIf(IsDBNull(dr("fv_motivo_modificacion")) = True, "", dr("fv_motivo_modificacion"))

            grid_Facturas.Rows.Item(row).Cells("Total").Value = valorOriginal
            grid_Facturas.Rows.Item(row).Cells("TotalRetencion").Value = valorOriginalRet
            grid_Facturas.Rows.Item(row).Cells("Email").Value = "-"

            ' The invoice id goes into the Factura cell, or an empty string when it is null.
            grid_Facturas.Rows.Item(row).Cells("Factura").Value = IIf(IsDBNull(dr("fv_id_factura")) = True, "", dr("fv_id_factura"))

            ' Set on every iteration with the same values: the invoice number stays visible and
            ' the modified-number column stays hidden. If the query returns no rows, visibility is
            ' left as it was.
            grid_Facturas.Columns.Item("fv_numero_factura").Visible = True
            grid_Facturas.Columns.Item("NumeroFacturaModificada").Visible = False
        End While

        dr.Close()
        ' Runs after the reader is closed and every row has been added.
        ConfigureGrid()

        Dim totalImpuestos As Double = 0
        Dim total As Double = 0

        ' Both labels are set to 0, because neither variable is accumulated in the loop.
        lblTotal.Text = total
        lblTotalImpuestos.Text = totalImpuestos

        '------------------------------------------------
        For Each columna As DataGridViewColumn In grid_Facturas.Columns
            ' Or does not short-circuit, so all four lookups run for every column; every column
            ' except these four gets centred headers, and the four keep their current alignment.
            If (grid_Facturas.Columns.Item("fc_fecha_hora_envio_ws").Index = columna.Index Or grid_Facturas.Columns.Item("fc_autorizacion_ws").Index = columna.Index Or grid_Facturas.Columns.Item("fv_estado_sri").Index = columna.Index Or grid_Facturas.Columns.Item("fv_motivo_modificacion").Index = columna.Index) Then
            Else
                columna.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

            End If

        Next

    End Sub

    ''' <summary>
    ''' Contingency view: the inner join keeps only invoices whose number matches
    ''' fc_numero_factura_modificada in the same warehouse as their branch. An invoice that matches
    ''' two contingency rows appears twice.
    ''' </summary>
    Private Sub Consulta2()

        querySQL = "SELECT s_nombre_sucursal " _
                    + ", fv_numero_factura " _
                    + ", fv_fecha_emision " _
                    + ", fv_razon_social_comprador " _
                    + ", fv_subtotal " _
                    + ", fv_impuestos " _
                    + ", fv_total " _
                    + ", fv_motivo_rechazo " _
                    + ", 'enviar_sri' as accion_sri " _
                    + ", 'modificar_motivo' as accion_motivo " _
                    + ", 'modificar_fecha' as accion_fecha " _
                    + ", 'modificar_agencia' as accion_agencia " _
                    + ", 'generar_rtf_html' as generar_rtf_html " _
                    + ", 'array' as array " _
                    + ", '-' as email " _
                    + ", fv_numero_factura as numero_factura_modificada " _
                    + ", 0.00 as total_ret " _
                    + ", fv_estado_sri as estado_sri " _
                    + ", fv_estado_sri " _
                    + ", fv_estado_correo " _
                    + ", fv_clave_acceso " _
                    + ", fv_motivo_modificacion " _
                    + ", fc_fecha_hora_envio_ws " _
                    + ", fc_estado_ws " _
                    + ", fc_autorizacion_ws " _
                    + ", c_direccion_sucursal " _
                    + ", fv_id_factura " _
                    + " FROM facturas_venta_cab" _
                    + " INNER JOIN sucursales on s_id_sucursal = fv_id_sucursal" _
                    + " INNER JOIN facturas_contingencia on fc_numero_factura_modificada = fv_numero_factura AND fc_id_bodega=s_id_bodega " _
                    + " WHERE fv_fecha_emision >= '" + Format(dpDesde.Value, formatoFecha) + "'" _
                    + " AND fv_fecha_emision <= '" + Format(dpHasta.Value, formatoFecha) + "'"

        If placeHolder.Length > 0 Then
            querySQL = querySQL + " AND fv_id_sucursal IN (" + placeHolder + ")"
        End If
        querySQL = querySQL + " ORDER BY fv_fecha_emision DESC, fv_numero_factura DESC LIMIT 1000"


        Dim dr As DataTableReader = bd.ConsultaBD_DataTableReader(querySQL)
        While dr.Read()

            Dim row As Integer = grid_Facturas.Rows.Add()
            Dim ec As Double = IIf(IsDBNull(dr("fv_estado_correo")) = True, 0, dr("fv_estado_correo"))

            grid_Facturas.Rows.Item(row).Cells("fv_numero_factura").Value = dr("fv_numero_factura")
            ' numero_factura_modificada is an alias of fv_numero_factura, so CONTINGENCIA,
            ' NumeroFacturaModificada and fv_numero_factura all receive the same value.
            grid_Facturas.Rows.Item(row).Cells("CONTINGENCIA").Value = dr("fv_numero_factura")
            grid_Facturas.Rows.Item(row).Cells("NumeroFacturaModificada").Value = dr("numero_factura_modificada")

            ' These three columns now come from facturas_contingencia; nulls still become empty
            ' strings.
            grid_Facturas.Rows.Item(row).Cells("fc_fecha_hora_envio_ws").Value = IIf(IsDBNull(dr("fc_fecha_hora_envio_ws")) = True, "", dr("fc_fecha_hora_envio_ws"))
            grid_Facturas.Rows.Item(row).Cells("fc_estado_ws").Value = IIf(IsDBNull(dr("fc_estado_ws")) = True, "", dr("fc_estado_ws"))
            grid_Facturas.Rows.Item(row).Cells("fc_autorizacion_ws").Value = IIf(IsDBNull(dr("fc_autorizacion_ws")) = True, "", dr("fc_autorizacion_ws"))

            '[20-MAY-2023]
            Dim strEstadoSRI As String = IIf(IsDBNull(dr("fv_estado_sri")) = True, "", dr("fv_estado_sri"))

            If strEstadoSRI.Length > 0 Then
                If strEstadoSRI.ToLower.Contains("autorizado") = True Then
                    strEstadoSRI = "AUTORIZADO"
                    grid_Facturas.Rows.Item(row).DefaultCellStyle.BackColor = Color.LightYellow

                Else
                    grid_Facturas.Rows.Item(row).DefaultCellStyle.BackColor = Color.LightSalmon
                End If
            End If

            Dim valorOriginalRet As Double = 0.0
            Dim vacio_ As Double = 0.0
            Dim valorOriginal As Double

            ' Same call as in Consulta, with valorOriginal 0 on entry and the retention read back
            ' from valorOriginalRet.
            valorOriginal = ObtenerDatosFacturaRectificativaTemp_F(bd, dr("fv_id_factura"), valorOriginalRet, valorOriginal, vacio_, enviadoSRI)

            ' Unlike Consulta, the raw database status is written here, so only the row colour
            ' reflects the "autorizado" match.
            grid_Facturas.Rows.Item(row).Cells("fv_estado_sri").Value = IIf(IsDBNull(dr("fv_estado_sri")) = True, "", dr("fv_estado_sri"))
            grid_Facturas.Rows.Item(row).Cells("c_direccion_sucursal").Value = IIf(IsDBNull(dr("c_direccion_sucursal")) = True, "", dr("c_direccion_sucursal"))

            grid_Facturas.Rows.Item(row).Cells("fv_clave_acceso").Value = IIf(IsDBNull(dr("fv_clave_acceso")) = True, "", dr("fv_clave_acceso"))
            grid_Facturas.Rows.Item(row).Cells("fv_motivo_modificacion").Value = IIf(IsDBNull(dr("fv_motivo_modificacion")) = True, "", dr("fv_motivo_modificacion"))

            grid_Facturas.Rows.Item(row).Cells("Total").Value = valorOriginal
            grid_Facturas.Rows.Item(row).Cells("TotalRetencion").Value = valorOriginalRet
            grid_Facturas.Rows.Item(row).Cells("Email").Value = "-"

            ' The reverse of Consulta: the invoice-number column is hidden and the modified-number
            ' column is shown.
            grid_Facturas.Columns.Item("fv_numero_factura").Visible = False
            grid_Facturas.Columns.Item("NumeroFacturaModificada").Visible = True

        End While

        dr.Close()
        ConfigureGrid()
        Dim totalImpuestos As Double = 0
        Dim total As Double = 0

        ' As in Consulta, both labels show 0.
        lblTotal.Text = total
        lblTotalImpuestos.Text = totalImpuestos

        '------------------------------------------------
        For Each columna As DataGridViewColumn In grid_Facturas.Columns
            ' Same header-alignment pass as in Consulta, run after ConfigureGrid.
            If (grid_Facturas.Columns.Item("fc_fecha_hora_envio_ws").Index = columna.Index Or grid_Facturas.Columns.Item("fc_autorizacion_ws").Index = columna.Index Or grid_Facturas.Columns.Item("fv_estado_sri").Index = columna.Index Or grid_Facturas.Columns.Item("fv_motivo_modificacion").Index = columna.Index) Then
            Else
                columna.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End If

        Next

    End Sub

    ''' <summary>
    ''' Data-bound load: no branch filter and no row colouring, and it selects a different column
    ''' set, including payment, buyer-id, discount and test-environment fields.
    ''' </summary>
    Private Sub Consulta3()

        querySQL = "SELECT s_nombre_sucursal, fv_numero_factura, fv_fecha_emision" _
                    + ", fv_razon_social_comprador, fv_subtotal, fv_impuestos, fv_total" _
                    + ", fv_clave_acceso, fv_estado_sri, fv_razon_social_comprador, fv_estado_correo" _
                    + ", fv_id_forma_pago, fv_forma_pago_otra, fv_identificacion_comprador" _
                    + ", fv_descuento, '' as fc_codigo_appserver" _
                    + ", fv_ambiente_pruebas, fv_ambiente_pruebas as ambiente_pruebas" _
                    + " FROM facturas_venta_cab" _
                    + " INNER JOIN sucursales on s_id_sucursal = fv_id_sucursal" _
                    + " WHERE fv_fecha_emision >= '" + Format(dpDesde.Value, formatoFecha) + "'" _
                    + " AND fv_fecha_emision <= '" + Format(dpHasta.Value, formatoFecha) + "' ORDER BY fv_fecha_emision DESC, fv_numero_factura DESC LIMIT 1000"

        ' The adapter runs the query on the shared con connection instead of going through bd.
        Dim da As New NpgsqlDataAdapter(querySQL, con)
        ' Reset drops the previous tables and schema, so the fill rebuilds facturas_venta_cab from
        ' this query's columns.
        dsGrid.Reset()
        da.Fill(dsGrid, "facturas_venta_cab")
        ' Binding replaces the manually added rows used by the other two methods.
        grid_Facturas.DataSource = dsGrid.Tables("facturas_venta_cab")

        ' ConfigureGrid runs only after binding, so it works on the columns the bound table
        ' produced.
        ConfigureGrid()
        '------------------------------------------------------------------------------------------------------------------------
        '   Fecha: 08/02/2019
        '   Ajuste para que no cambien los formatos de los datos de las columnas de la grilla
        '------------------------------------------------------------------------------------------------------------------------
        For Each columna As DataGridViewColumn In grid_Facturas.Columns
            ' Same four-column exclusion as the other loads; every other header is centred.
            If (grid_Facturas.Columns.Item("fc_fecha_hora_envio_ws").Index = columna.Index Or grid_Facturas.Columns.Item("fc_autorizacion_ws").Index = columna.Index Or grid_Facturas.Columns.Item("fv_estado_sri").Index = columna.Index Or grid_Facturas.Columns.Item("fv_motivo_modificacion").Index = columna.Index) Then
            Else
                columna.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End If

        Next

    End Sub

End Class
