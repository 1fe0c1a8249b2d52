' Loads the lines of one sale into a detail grid and handles choosing lines for a return.
' ObtenerDatosDetalle reads the sale from Ventas, or from Ventas_Modificaciones when a
' modification number exists, and fills one grid row per line, adding a surcharge comment and a
' summary of earlier returns. Clicking a row either hands a fractional-unit line straight to
' Seleccionar_LineaDevolver_Factura or opens the units panel and remembers the row in
' _filaSeleccionada. BuscarFilaDetalle finds a row by sale code, barcode and price, and the cancel
' button closes the form after setting GlobalState.TimeoutSeconds to COD_SALIR.
Imports FacturacionElectronicaPV
Imports Billing

Namespace Caja_Textil
Partial Public Class frmAbonoVenta
    Inherits System.Windows.Forms.Form


    Public Sub ObtenerDatosDetalle(ByVal grid As DataGridView)

        ' Single quotes in _codigoVenta are doubled so the code stays inside its SQL string
        ' literal, and empresa is compared with GlobalState.TimeoutSeconds.
        Dim cadena = "Select vent.*, " &
                         "(select nombre from Producto where codigo_bus=vent.codigo_bus) as nombre " &
                         "from Ventas as vent where codigo_ven='" & Replace(_codigoVenta, "'", "''") &
                         "' and empresa=" & GlobalState.TimeoutSeconds


        Dim total As Double = 0
        Dim num_modif As Long = obj_Venta.ObtenerNumUltimaModificacion(GlobalState.Connection2, GlobalState.TimeoutSeconds, total)
        ' A positive modification number replaces the whole query, so the lines come from
        ' Ventas_Modificaciones for that num_modif instead of from Ventas by sale code.
        If num_modif > 0 Then
            cadena = "Select vent.*, " &
                         "(select nombre from Producto where codigo_bus=vent.codigo_bus) as nombre " &
                         "from Ventas_Modificaciones as vent where empresa=" & GlobalState.TimeoutSeconds &
                         " and num_modif=" & num_modif
        End If


        Dim LECTOR As DataTableReader
        LECTOR = GlobalState.Connection2.ConsultaBD_DataTableReader(cadena)
        While LECTOR.Read
            grid.Rows.Add()

            Dim num_fila As Integer = grid.Rows.Count - 1

            grid.Rows(num_fila).Cells("codigo_bus").Value = LECTOR("codigo_bus")
            grid.Rows(num_fila).Cells("referencia").Value = LECTOR("referencia")
            grid.Rows(num_fila).Cells("PVP").Value = LECTOR("PVP")
            grid.Rows(num_fila).Cells("FECHA_DEVOLUCION").Value = LECTOR("fecha_devolucion")
            grid.Rows(num_fila).Cells("UNIDADES").Value = LECTOR("UNIDADES")
            grid.Rows(num_fila).Cells("serie").Value = LECTOR("serie")
            grid.Rows(num_fila).Cells("numero").Value = GlobalState.MaxRecords
            grid.Rows(num_fila).Cells("nombre").Value = LECTOR("nombre")
            grid.Rows(num_fila).Cells("UNICAJA").Value = LECTOR("UNICAJA")
            grid.Rows(num_fila).Cells("OPERADOR").Value = LECTOR("OPERADOR")
            grid.Rows(num_fila).Cells("fecha_ven").Value = LECTOR("DIA_TOTAL_VENTA")
            grid.Rows(num_fila).Cells("DTOLINEA").Value = LECTOR("DTOPP")
            grid.Rows(num_fila).Cells("REG_IVA").Value = LECTOR("REG_IVA")
            grid.Rows(num_fila).Cells("TIPO_IVA").Value = LECTOR("tipo_iva")
            grid.Rows(num_fila).Cells("dif").Value = 0
            grid.Rows(num_fila).Cells("TALLA").Value = LECTOR("TALLA")
            grid.Rows(num_fila).Cells("TIPO_DEVOLUCION").Value = LECTOR("tipo_devolucion")
            grid.Rows(num_fila).Cells("codigo_ven").Value = LECTOR("codigo_ven")
            grid.Rows(num_fila).Cells("COLOR").Value = LECTOR("COLOR")
            grid.Rows(num_fila).Cells("PREFIJO").Value = GlobalState.BarcodePrefix
            grid.Rows(num_fila).Cells("MODELO").Value = LECTOR("MODELO")
            grid.Rows(num_fila).Cells("id_linea").Value = LECTOR("id_linea")
            grid.Rows(num_fila).Cells("IMPRESO").Value = 0
            ' id is the row's position at load time, so the first line gets 0, the second 1, and
            ' so on.
            grid.Rows(num_fila).Cells("id").Value = num_fila

            ' Null CLIENTE and documento_identidad values become 0, so later code never reads
            ' DBNull from these cells.
            grid.Rows(num_fila).Cells("CLIENTE").Value =
                    IIf(IsDBNull(LECTOR("CLIENTE")), 0, LECTOR("CLIENTE"))

            grid.Rows(num_fila).Cells("documento_identidad").Value =
                    IIf(IsDBNull(LECTOR("documento_identidad")), 0, LECTOR("DOCUMENTO_IDENTIDAD"))

            ' A null tipo_recargo becomes 0 and is stored as the string "0", so CDbl below treats
            ' it the same as an explicit zero.
            Dim TIPO_RECARGO_STR As String = IIf(IsDBNull(LECTOR("tipo_recargo")), 0, LECTOR("tipo_recargo"))

            ' With no surcharge the comment defaults to the no-RE label, and it switches to the
            ' with-RE label only when the sale code equals STR_CODIGO_ETIQUETA_RE and
            ' ExisteLineaTicket finds no such ticket line.
            If CDbl(TIPO_RECARGO_STR) = 0.0 Then
                grid.Rows(num_fila).Cells("COMENTARIO").Value = STR_CODIGO_ETIQUETA_SIN_RE
                If LECTOR("codigo_ven") = STR_CODIGO_ETIQUETA_RE Then
                    If Not GlobalState.ExisteLineaTicket(CStr(LECTOR("referencia")), CStr(LECTOR("codigo_ven"))) Then
                        grid.Rows(num_fila).Cells("COMENTARIO").Value = STR_CODIGO_ETIQUETA_CON_RE
                    End If
                End If
            Else
                ' With a surcharge type, the comment is the description obj_Venta returns for this
                ' barcode and type string.
                grid.Rows(num_fila).Cells("COMENTARIO").Value =
                    obj_Venta.ObtenerDescripcionRecargo(GlobalState.Connection2, CLng(LECTOR("codigo_bus")), TIPO_RECARGO_STR)
            End If

            grid.Rows(num_fila).Cells("TIPO_RECARGO_STR").Value = TIPO_RECARGO_STR


            'devueltos
            grid.Rows(num_fila).Cells("UNIDADES_DEVUELTAS").Value =
                IIf(IsDBNull(LECTOR("UNIDADES_DEVUELTAS")), 0, LECTOR("UNIDADES_DEVUELTAS"))

            ' For return type 1, the FECHA_DEVOLUCION value set above is replaced by a list of
            ' earlier returns for this barcode and sale.
            If LECTOR("tipo_devolucion") = 1 Then
                Dim fechas As String = ""
                Dim consulta As String = "Select UNIDADES, FECHA from Devoluciones where empresa=" & GlobalState.MaxRecords &
                                         " and codigo_bus=" & LECTOR("codigo_bus") &
                                         " and codigo_ven='" & Replace(LECTOR("codigo_ven").ToString(), "'", "''") & "'"
                Dim LECTOR_DEV As DataTableReader = GlobalState.Connection2.ConsultaBD_DataTableReader(consulta)
                While LECTOR_DEV.Read
                    ' Each return adds its units, a dash and the first ten characters of FECHA,
                    ' then ", ". Returns of 2 and 1 units give "2 - D1, 1 - D2, " before trimming.
                    fechas = fechas & LECTOR_DEV("UNIDADES") & " - " & Mid(CStr(LECTOR_DEV("FECHA")), 1, 10) & ", "
                End While
                ' The inner reader is closed before the outer loop moves on, so each sale line
                ' opens and closes its own returns query.
                LECTOR_DEV.Close()
                ' The trailing ", " is cut off, and an empty list stays empty.
                If fechas.Length > 0 Then
                    fechas = Mid(fechas, 1, fechas.Length - 2)
                End If
                grid.Rows(num_fila).Cells("FECHA_DEVOLUCION").Value = fechas
            End If

        End While

        LECTOR.Close()

    End Sub


    Private Sub AceptarButton_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' The caller sees DialogResult.OK and can tell this exit apart through the COD_SALIR
        ' value.
        GlobalState.TimeoutSeconds = COD_SALIR

        Me.DialogResult = DialogResult.OK

        Me.Close()
    End Sub

    Private Sub DetallesCellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_Detalles.CellClick

        ' Only rows whose index is above COD_NINGUNO are handled.
        If e.RowIndex > COD_NINGUNO Then

            Dim fila_act As Integer = e.RowIndex
            Dim col_uni As Integer = grid_Detalles.Columns("UNIDADES").Index
            Dim UNIDADES As Double = grid_Detalles.Rows(fila_act).Cells(col_uni).Value
            ' A line with fewer than one unit, such as 0.5, is selected for return at once; a line
            ' with 3 units instead opens frUnidadesDevolucion so the amount can be typed.
            If UNIDADES < 1.0 Then
                Seleccionar_LineaDevolver_Factura(grid_Detalles, grid_Detalles_abono, fila_act, COD_SI)
            Else

                ' The clicked row is kept in _filaSeleccionada because the units panel has no
                ' other link to it.
                _filaSeleccionada = fila_act
                frUnidadesDevolucion.Visible = True
                txtUnidades.Focus()

            End If
        End If


    End Sub


    Private Function BuscarFilaDetalle(ByVal num_fila As Integer,
                                        ByVal grid As DataGridView,
                                        ByVal codigo_bus As String,
                                        codigo_ven As String,
                                        precio As Double) As Integer

        ' COD_NINGUNO is returned when no row matches.
        Dim fila_dif As Integer = COD_NINGUNO

        Dim col_precio As Integer = grid_Detalles.Columns("PVP").Index
        Dim col_codigo_ven As Integer = grid_Detalles.Columns("codigo_ven").Index
        Dim col_codigo_bus As Integer = grid_Detalles.Columns("codigo_bus").Index

        Dim total As Integer = grid.Rows.Count - 1

        For i As Integer = 0 To total Step 1
            ' A row matches only when sale code, barcode and price all compare equal, and the loop
            ' stops at the first such row.
            If grid.Rows(i).Cells(col_codigo_ven).Value = codigo_ven And
                    grid.Rows(i).Cells(col_codigo_bus).Value = codigo_bus And
                    grid.Rows(i).Cells(col_precio).Value = precio Then

                fila_dif = i
                Exit For

            End If

        Next

        Return fila_dif

    End Function


End Class
End Namespace
