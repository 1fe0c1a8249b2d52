' Lo que la caja de copas (038) llama del historial de modificaciones de una venta (FuncionesHistorialModificacioes):
' el de una venta de hostelería.

''' <summary>El historial de las modificaciones de una venta cerrada de hostelería (HISTORIALMODIFICACIONES).</summary>
Partial Public Module FuncionesHistorialModificacioes
    ''' <summary>Cabecera de la modificación que hace el abono de una venta de hostelería: venta, abono, empleado, mesa.</summary>
    Public Sub Guardar_modificacion_cabecera_abono_restaurante(ByVal bd As ConexionNet, ByVal numAbono As Long, ByVal numVenta As Long, ByVal importe As Double,
                                                               ByVal nomEmpleado As String, ByVal codEmpleado As String, ByVal tipoVenta As String,
                                                               ByVal equipo As String, ByVal codMesa As Object, ByVal identificador As Object)
        GrabarCabecera_Modificacion(bd, numAbono, numAbono, numVenta, -1, importe, numVenta, False, True)
        bd.GrabacionBD("UPDATE HISTORIALMODIFICACIONES SET CODEMPLEADO = ?, NOMEMPLEADO = ?, TIPOVENTA = ?, EQUIPO = ?, CODMESA = ? WHERE numVenta = ? AND numModificacion = ?",
                       codEmpleado, nomEmpleado, tipoVenta, equipo, codMesa, numVenta, numAbono)
    End Sub

    ''' <summary>Las líneas del abono: las de la venta en curso, si no estaban ya guardadas para esa modificación.</summary>
    Public Sub Comprobacion_Guardar_Detalle_Modificacion_restaurante(ByVal bd As ConexionNet, ByVal numVentaEnCurso As Long, ByVal numAbono As Long, ByVal numVenta As Long,
                                                                     ByVal tipoVenta As String, ByVal esBoleta As Boolean, ByVal esAbono As Boolean)
        Dim lector As DataTableReader = bd.ConsultaBD_DataTableReader("SELECT COUNT(*) AS lineas FROM DETALLEMODIFICACIONES WHERE numVenta = ? AND numModificacion = ?", numVenta, numAbono)
        Dim hay As Boolean = lector IsNot Nothing AndAlso lector.Read AndAlso lector("lineas") > 0
        If lector IsNot Nothing Then lector.Close()
        If Not hay Then GrabarDetalle_Modificacion(bd, numAbono, numVentaEnCurso, numVenta, esBoleta, numAbono, esAbono)
    End Sub

    ''' <summary>El total de la cabecera del abono es la suma de sus líneas.</summary>
    Public Sub ModificarTotalesCabeceraAbono(ByVal bd As ConexionNet, ByVal numAbono As Long, ByVal tipoVenta As String)
        bd.GrabacionBD("UPDATE HISTORIALMODIFICACIONES SET ENTREGATOTAL = (SELECT SUM(Cantidad * PVPIva) FROM DETALLEMODIFICACIONES D WHERE D.numModificacion = HISTORIALMODIFICACIONES.numModificacion AND D.numVenta = HISTORIALMODIFICACIONES.numVenta) WHERE numModificacion = ?", numAbono)
    End Sub

    ''' <summary>Cabecera de una modificación de la venta, pendiente de su número de rectificativa (ESTADO 2).</summary>
    Public Sub GrabarCabecera_Modificacion(ByVal bd As ConexionNet, ByVal numModificacion As Long, ByVal numAbono As Long, ByVal numVentaNueva As Long,
                                           ByVal codCliente As Long, ByVal entregaTotal As Double, ByVal numVenta As Long, ByVal esBoleta As Boolean, ByVal esAbono As Boolean)
        bd.GrabacionBD("INSERT INTO HISTORIALMODIFICACIONES (numVenta, numModificacion, numAbono, numVentaNueva, codCliente, ENTREGATOTAL, esBoleta, esAbono, ESTADO, FECHA) VALUES (?, ?, ?, ?, ?, ?, ?, ?, 2, ?)",
                       numVenta, numModificacion, numAbono, numVentaNueva, codCliente, entregaTotal, esBoleta, esAbono, Date.Now)
    End Sub

    ''' <summary>Las líneas de la modificación: las de la cuenta de la venta nueva (Temporal_Ventas).</summary>
    Public Sub GrabarDetalle_Modificacion(ByVal bd As ConexionNet, ByVal numModificacion As Long, ByVal numVentaNueva As Long, ByVal numVenta As Long,
                                          ByVal esBoleta As Boolean, ByVal numAbono As Long, ByVal esAbono As Boolean)
        bd.GrabacionBD("INSERT INTO DETALLEMODIFICACIONES (numVenta, numModificacion, Referencia, Nombre, Cantidad, PVPIva) SELECT ?, ?, Referencia, Nombre, Cantidad, PVPIva FROM Temporal_Ventas WHERE NumFactura = ?",
                       numVenta, numModificacion, numVentaNueva)
    End Sub
End Module
