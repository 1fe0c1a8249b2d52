' Cancels entries of a temporary invoice and reports whether a sale was already closed. Cancelling
' the header reads the invoice's stored state, copies it into an incidence row marked as a
' cancelled sale, then asks VentaYaCerrada whether the sale was closed, so the deletion incidence
' can name the closing invoice and cashier. VentaYaCerrada, VentaYaCerradaEsBoleta and
' obtenerFechaVentaYaCerrada each run one query, read at most the first row and close their reader
' before returning. Their ByRef outputs are left untouched when nothing is found.
Option Compare Text
Imports Utilidades.General
Imports LocucionVoz
Imports FacturacionElectronicaPV

Namespace Caja_Textil
Partial Public Class Venta

#Region "Variables locales"



#End Region

#Region "Ver Factura de Venta Y Eliminar"
    ''' <summary>
    ''' Reads the article code, serial number, barcode and package count from the grid row's cells
    ''' and passes them to the overload that takes the values directly, so the row must hold those
    ''' columns.
    ''' </summary>
    Public Sub AnularDetalle_Factura_Temp(ByVal bd As Utilidades.ConexionBD, ByVal numFactura As Long, ByVal fila As DataGridViewRow)
        AnularDetalle_Factura_Temp(bd, numFactura, fila.Cells(SECCION_FacturaTemporal.DETALLE_Cod_Articulo).Value,
                              fila.Cells(SECCION_FacturaTemporal.DETALLE_Num_Serie).Value,
                              fila.Cells(SECCION_FacturaTemporal.DETALLE_Cod_Barras).Value,
                              fila.Cells(SECCION_FacturaTemporal.DETALLE_Num_Paquetes).Value)
    End Sub
    ''' <summary>
    ''' When no deleting employee is given, -1 is what goes into both deletion incidence calls.
    ''' </summary>
    Public Sub AnularCabecera_Factura_Temp(ByVal bd As Utilidades.ConexionBD, ByVal identificador As String, ByVal NumFactura As Long, Optional ByVal codEmpleadoElimina As Long = -1)
        Dim consulta As String

        ' AsignarDiaVenta returns the current time, and only its short date text is stored, in a
        ' format that follows the current culture.
        Dim fechaLocal As Date = AsignarDiaVenta(bd, identificador)

        ' The reader's column positions used below follow this query's select list; if no row
        ' comes back, nothing is recorded at all.
        Dim usandoReader As DataTableReader = bd.ConsultaBD_DataTableReader(SECC_FacturaTemporal_Consultas.CABECERA_EstadoFactura_Temp & NumFactura)
        If usandoReader.Read() Then
            'Insertar en la incidencia
            consulta = "INSERT INTO DatosComplementarios_Incidencias (Id_TipoIncidencia ," _
                & SECCION_FacturaTemporal.CABECERA_Cod_Empleado & "," & SECCION_FacturaTemporal.CABECERA_Horario & "," _
                    & SECCION_FacturaTemporal.CABECERA_Hora_Venta & "," & SECCION_FacturaTemporal.CABECERA_Cod_Cliente

            consulta = consulta & "," & SECCION_FacturaTemporal.CABECERA_Cod_Articulo & "," & SECCION_FacturaTemporal.CABECERA_Num_Paquetes & "," _
                   & SECCION_FacturaTemporal.CABECERA_Num_Piezas & "," & SECCION_FacturaTemporal.CABECERA_Importe & "," & SECCION_FacturaTemporal.CABECERA_Form_Pago & "," _
                   & SECCION_FacturaTemporal.CABECERA_Num_Serie & "," & SECCION_FacturaTemporal.CABECERA_Talla & "," _
                   & SECCION_FacturaTemporal.CABECERA_NombreTalla & ",DatosComplementarios"
            ' Reader column 1 is not copied; the local sale date takes its place in the third
            ' value.
            consulta = consulta & ") VALUES ( " & General.Fecha(Date.Now) & "," _
                        & usandoReader(0) & ",'" & fechaLocal.ToShortDateString & "'," _
                        & usandoReader(2) & "," & usandoReader(3)
            consulta = consulta & "," & usandoReader(4) & "," & usandoReader(5) & "," _
                & usandoReader(6) & "," & usandoReader(7) & "," & usandoReader(8) & "," _
                & usandoReader(9) & "," & usandoReader(10) & "," & IIf(IsDBNull(usandoReader(11)), FacturaFija._noAplicarTexto, usandoReader(11))
            ' The last column holds the cancelled-sale prefix, a colon and the invoice number, for
            ' example the prefix followed by :125 for invoice 125.
            consulta = consulta & ",'" & SeccionDatComple_Incidencia.ID_VENTA_ANULADA & ":" & NumFactura & "')"
            bd.Insert_BD_Local(consulta, "Busqueda de serie")

            ' Starts as NO_PAGADA and is overwritten by VentaYaCerrada with the number of the
            ' invoice that closed the sale, only when one is found.
            Dim codFormaPago As Long = SeccionDatComple_Incidencia.NO_PAGADA

            ' A closed sale gets an incidence naming that invoice and the cashier from reader
            ' column 2; an open one gets only the deleting employee.
            If VentaYaCerrada(bd, NumFactura, codFormaPago) Then
                bd.GenerarIncidencia(IncidenciasDC.TIPO_ELIMINAR_FACTURA, SeccionDatComple_Incidencia.COD_EMPLEADO_ELIMINADO & codEmpleadoElimina, operacion:=SeccionDatComple_Incidencia.ID_FACTURA &
                                     codFormaPago & SeccionDatComple_Incidencia.SALTO_LINEA &
                             CAJERO_DC & usandoReader(2),
                             codEmpleado:=codEmpleadoElimina)
            Else
                bd.GenerarIncidencia(IncidenciasDC.TIPO_ELIMINAR_FACTURA, SeccionDatComple_Incidencia.COD_EMPLEADO_ELIMINADO & codEmpleadoElimina, codEmpleado:=codEmpleadoElimina)
            End If
        End If
        ' Closed whether or not a row was read.
        usandoReader.Close()

    End Sub
    ''' <summary>
    ''' Devuelve si la venta estaba ya cerrada
    ''' </summary>
    ''' <param name="numVenta">Número de venta</param>
    ''' <param name="numFacturayaCerrada">Número de factura en la que se registró la venta sin corregir</param>
    Public Function VentaYaCerrada(ByVal bd As Utilidades.ConexionBD, ByVal numVenta As Long, ByRef numFacturayaCerrada As Long, Optional esBoleta As Boolean = False) As Boolean
        VentaYaCerrada = False
        ' The Boolean is appended as its text, True or False, so the query suffix must compare
        ' against that form.
        Dim consultaExisteNumVenta As String = SECC_FacturaTemporal_Consultas.VerificarSiFacturaYaCerrada_VentaSinCorregir_Inicio & numVenta & SECC_FacturaTemporal_Consultas.CABECERA_EsBoleta_TT & esBoleta
        Dim usgReaderAbono As DataTableReader = bd.ConsultaBD_DataTableReader(consultaExisteNumVenta)
        If usgReaderAbono.Read() Then
            ' Left unchanged when no row matches, so callers should set a default first, as the
            ' header cancellation does.
            numFacturayaCerrada = usgReaderAbono(SECC_FacturaTemporal_Consultas.IND_FacturaVentaSinCorregir)
            VentaYaCerrada = True
        End If
        usgReaderAbono.Close()
    End Function
    Public Function VentaYaCerradaEsBoleta(ByVal bd As Utilidades.ConexionBD, ByVal numVenta As Long) As Boolean
        VentaYaCerradaEsBoleta = False
        ' Unlike VentaYaCerrada, this query uses the plain suffix and applies no boleta filter;
        ' the result is True only when the first row's boleta column is True.
        Dim consultaExisteNumVenta As String = SECC_FacturaTemporal_Consultas.VerificarSiFacturaYaCerrada_VentaSinCorregir_Inicio & numVenta & SECC_FacturaTemporal_Consultas.VerificarSiFacturaYaCerrada_VentaSinCorregir_FIN
        Dim usgReaderAbono As DataTableReader = bd.ConsultaBD_DataTableReader(consultaExisteNumVenta)
        If usgReaderAbono.Read() Then
            If usgReaderAbono(SECC_FacturaTemporal_Consultas.IND_EsBoleta) = True Then
                VentaYaCerradaEsBoleta = True
            End If
        End If
        usgReaderAbono.Close()
    End Function
    ''' <summary>
    ''' Devuelve la fecha de la venta ya cerrada. Devuelve la fecha actual si no se ha cerrado
    ''' </summary>
    ''' <param name="numFacturayaCerrada">Número de la factura cerrada</param>
    ''' <param name="formapago">Devuelve la forma de pago de la venta cerrada, si se ha encontrado</param>
    Public Function obtenerFechaVentaYaCerrada(ByVal bd As Utilidades.ConexionBD, ByVal numVenta As Long, ByVal numFacturayaCerrada As Long, ByRef formapago As Long) As Date
        ' Today's date with no time is returned when no row is found or the stored date is DBNull.
        obtenerFechaVentaYaCerrada = Date.Now.Date

        Dim consultaExisteNumVenta As String = SECC_FacturaTemporal_Consultas.VerificarSiFacturaYaCerrada_FechaVentaSinCorregir_Inicio & numVenta & SECC_FacturaTemporal_Consultas.VerificarSiFacturaYaCerrada_VentaSinCorregir_Inicio & numFacturayaCerrada
        Dim usgReaderAbono As DataTableReader = bd.ConsultaBD_DataTableReader(consultaExisteNumVenta)
        If usgReaderAbono.Read() Then
            If IsDBNull(usgReaderAbono(SECC_FacturaTemporal_Consultas.IND_FacturaVentaSinCorregir_fechaDeVentaSinCorr)) = False Then obtenerFechaVentaYaCerrada = usgReaderAbono(SECC_FacturaTemporal_Consultas.IND_FacturaVentaSinCorregir_fechaDeVentaSinCorr)
            ' A DBNull payment form becomes FacturaFija._noAplicarNumero; with no row, formapago
            ' keeps the caller's value.
            formapago = IIf(IsDBNull(usgReaderAbono(SECC_FacturaTemporal_Consultas.IND_FacturaVentaSinCorregir_FormaPago)) = True, FacturaFija._noAplicarNumero, usgReaderAbono(SECC_FacturaTemporal_Consultas.IND_FacturaVentaSinCorregir_FormaPago))
        End If
        usgReaderAbono.Close()
    End Function

#End Region
End Class
End Namespace
