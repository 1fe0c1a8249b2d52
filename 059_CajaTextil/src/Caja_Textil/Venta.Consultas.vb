' Lo que la venta textil usa: el constructor con la base, los números de factura y de venta,
' la deuda del cliente, las modificaciones y el recargo de una venta cerrada, el impuesto, las comisiones compartidas
' entre empleados y los pasos del abono (consecutivo del detalle, stock, promoción).

Namespace Caja_Textil
Partial Public Class Venta

    Private _bd As Utilidades.ConexionBD

    ''' <summary>Número de la venta en curso (Pedidos_tmp.IdVentas) y de su ticket.</summary>
    Public Property IdVenta As Long
    Public Property NumTicketFactura As Long

    Public Sub New(ByVal bd As Utilidades.ConexionBD)
        _bd = bd
        _operatorName = ""
    End Sub

    ''' <summary>La última factura grabada (Factura_Temp); 0 si no hay ninguna.</summary>
    Public Function ObtenerUltimoNumFacReal(ByVal bd As Utilidades.ConexionBD) As Long
        Dim numFac As Long = 0
        Dim dr As DataTableReader = bd.ConsultaBD_DataTableReader("SELECT MAX(FACTURA) AS UltimaFactura FROM Factura_Temp")
        If dr.Read Then numFac = IIf(IsDBNull(dr("UltimaFactura")), 0, dr("UltimaFactura"))
        dr.Close()
        Return numFac
    End Function

    ''' <summary>
    ''' Lo que debe el cliente: sus deudas (Deudas) menos lo que ha pagado de ellas. True si aún debe algo; la cantidad
    ''' queda en valorDeuda.
    ''' </summary>
    Public Function TieneDeuda(ByVal bd As Utilidades.ConexionBD, ByVal codcliente As Long, ByRef valorDeuda As Double) As Boolean
        Dim dr As DataTableReader = bd.ConsultaBD_DataTableReader("SELECT SUM(Importe) AS Total, SUM(Pagado) AS TotalPagado FROM Deudas WHERE CodCliente = ?", codcliente)
        If dr.Read Then
            valorDeuda = IIf(IsDBNull(dr("Total")), 0, dr("Total")) - IIf(IsDBNull(dr("TotalPagado")), 0, dr("TotalPagado"))
        End If
        dr.Close()
        Return valorDeuda > 0
    End Function

    ''' <summary>La última modificación de una venta cerrada (Ventas_Modificaciones) y su total; -1 si no tiene.</summary>
    Public Function ObtenerNumUltimaModificacion(ByVal bd As Utilidades.ConexionBD, ByVal empresa As Long, ByRef total As Double) As Long
        Dim resultado As Long = -1
        Dim dr As DataTableReader = bd.ConsultaBD_DataTableReader("SELECT num_modif, SUM(PVP * UNIDADES) AS Total FROM Ventas_Modificaciones WHERE empresa = ? GROUP BY num_modif ORDER BY num_modif DESC", empresa)
        If dr.Read Then
            resultado = dr("num_modif")
            total = IIf(IsDBNull(dr("Total")), 0, dr("Total"))
        End If
        dr.Close()
        Return resultado
    End Function

    ''' <summary>El nombre del recargo de un producto por su tipo (Recargos); el tipo mismo si no está.</summary>
    Public Function ObtenerDescripcionRecargo(ByVal bd As Utilidades.ConexionBD, ByVal codigo_bus As Long, ByVal tipoRecargo As String) As String
        Dim descripcion As String = tipoRecargo
        Dim dr As DataTableReader = bd.ConsultaBD_DataTableReader("SELECT descripcion FROM Recargos WHERE tipo_recargo = ?", tipoRecargo)
        If dr.Read Then descripcion = dr("descripcion") & ""
        dr.Close()
        Return descripcion
    End Function

    Public Function obtenerComisionCompartidaXCodEmpleado(ByVal bd As Utilidades.ConexionBD, ByVal codigo As Long) As Double
        Dim porcentaje As Double = 0
        Dim dt As DataTableReader = bd.ConsultaBD_DataTableReader("SELECT porcentajeComision FROM Promociones_Compartidas WHERE CodEmpleado = ?", codigo)
        If dt.Read Then porcentaje = IIf(IsDBNull(dt("porcentajeComision")), 0, dt("porcentajeComision"))
        dt.Close()
        Return porcentaje
    End Function

    ''' <summary>Los empleados que comparten una línea de la venta (Cabecera_Ventas_Comision_Dividida_Temp).</summary>
    Public Function getEmpleadosComparteVenta(ByVal bd As Utilidades.ConexionBD, ByVal numVenta As Long, ByVal codItem As Long, ByVal tipoItem As String) As List(Of Long)
        Dim empleados As New List(Of Long)
        Dim dt As DataTableReader = bd.ConsultaBD_DataTableReader("SELECT CodEmp FROM Cabecera_Ventas_Comision_Dividida_Temp WHERE NumVenta = ? AND codItem = ? AND tipo_Item = ?", numVenta, codItem, tipoItem)
        While dt.Read
            empleados.Add(dt("CodEmp"))
        End While
        dt.Close()
        Return empleados
    End Function

    ''' <summary>Añade el empleado a los que comparten la línea, si aún no está, con su parte del importe.</summary>
    Public Sub AñadirEmpleadoVentaCompartidaTemp(ByVal bd As Utilidades.ConexionBD, ByVal numVenta As Long, ByVal codEmp As Long, ByVal codItem As Long, ByVal tipo_Item As String, ByVal importe As Double, ByVal porcentajeComision As Double)
        Dim dt As DataTableReader = bd.ConsultaBD_DataTableReader("SELECT * FROM Cabecera_Ventas_Comision_Dividida_Temp WHERE NumVenta = ? AND CodEmp = ? AND codItem = ? AND tipo_Item = ?", numVenta, codEmp, codItem, tipo_Item)
        Dim existe As Boolean = dt.Read
        dt.Close()
        If Not existe Then
            bd.GrabacionBD("INSERT INTO Cabecera_Ventas_Comision_Dividida_Temp (NumVenta, CodEmp, codItem, porcentajeComision, tipo_Item, Importe) VALUES (?, ?, ?, ?, ?, ?)", numVenta, codEmp, codItem, porcentajeComision, tipo_Item, Math.Round(importe, 2))
        End If
    End Sub

    ''' <summary>El impuesto de una base: con el impuesto incluido, la parte de impuesto que lleva; si no, el que se le suma.</summary>
    Public Function ObtenerValorImpuesto(ByVal impuestoIncluido As Boolean, ByVal base As Double, ByVal tipoImpuesto As Double) As Double
        Dim impuesto As Double
        If impuestoIncluido Then
            impuesto = base - (base / (1 + (tipoImpuesto / 100)))
        Else
            impuesto = base * (tipoImpuesto / 100)
        End If
        Return Math.Round(impuesto, 3)
    End Function

    ''' <summary>El día de la venta del terminal: hoy.</summary>
    Public Function AsignarDiaVenta(ByVal bd As Utilidades.ConexionBD, ByVal identificador As String) As Date
        Return Date.Now
    End Function

    ''' <summary>Lo que queda por recoger de una línea de la venta (ComentariosPendienteRecoger): "" si nada.</summary>
    Public Function CapitalActivos(ByVal bd As Utilidades.ConexionBD, ByVal numLinea As Object, ByVal idProducto As Object) As String
        Dim estado As String = ""
        Dim dr As DataTableReader = bd.ConsultaBD_DataTableReader("SELECT Estado FROM DetallesVenta WHERE NumLinea = ? AND IDProducto = ?", numLinea, idProducto)
        If dr.Read Then estado = dr("Estado") & ""
        dr.Close()
        Return estado
    End Function

    ''' <summary>El consecutivo siguiente del detalle del abono (Caja_vta_det).</summary>
    Public Function F2117_NumMAXConsecutivo_VtaDeta_UnAbono(ByVal bd As Utilidades.ConexionBD, ByVal numAbono As Long, ByVal esBoleta As Boolean) As Long
        Dim consecutivo As Long = 0
        Dim dr As DataTableReader = bd.ConsultaBD_DataTableReader("SELECT MAX(CAST(Consecutivo AS INTEGER)) AS Ultimo FROM Caja_vta_det WHERE NumFacturaOriginal = ?", numAbono.ToString)
        If dr.Read AndAlso Not IsDBNull(dr("Ultimo")) Then consecutivo = dr("Ultimo")
        dr.Close()
        Return consecutivo + 1
    End Function

    ''' <summary>La consulta del inventario de un artículo vendido en la factura (invent): el código del artículo va como parámetro.</summary>
    Public Function F2326_Invdet_SQLSELECT(ByVal bd As Utilidades.ConexionBD, ByVal numFacturaReal As Long, ByVal codArt As String) As String
        Return "SELECT * FROM invent WHERE Codart = ? AND flag = 'S' AND tipoBD = 'L'"
    End Function

    ''' <summary>Pone al día el total de las entradas de la venta aún no cerradas (orden_entrada_vtas) con el abono.</summary>
    Public Sub Actualizar_Respons_Desc_Fichas_Vendidas(ByVal bd As Utilidades.ConexionBD, ByVal numFactura As Long)
        bd.GrabacionBD("UPDATE orden_entrada_vtas SET total = (SELECT SUM(CAST(Precio AS REAL) * CAST(Cantidad AS REAL)) FROM Caja_vta_det WHERE NumFacturaOriginal = orden_entrada_vtas.NumFactura) WHERE NumFactura = ? AND vta_cabeza_cerrar IS NULL", numFactura)
    End Sub

    ''' <summary>Quita la venta de la promoción en que contaba (Promociones_Ventas); True si estaba en una.</summary>
    Public Function actualizarPromocion(ByVal bd As Utilidades.ConexionBD, ByVal numFacturaReal As Long) As Boolean
        Return bd.GrabacionBD("DELETE FROM Promociones_Ventas WHERE NumFactura = ?", numFacturaReal) > 0
    End Function

    ''' <summary>Guarda el número de la última operación de promoción.</summary>
    Public Sub GabUltimoNumeroTrxPromo(ByVal bd As Utilidades.ConexionBD)
        bd.GrabacionBD("UPDATE Promociones_Contador SET UltimoNumero = (SELECT COUNT(*) FROM Promociones_Ventas)")
    End Sub

End Class
End Namespace
