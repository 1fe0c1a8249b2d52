' Nombres y piezas de SQL de la venta textil que el código usa: las columnas de la rejilla
' de la venta (frm_Caja.grid_Detalles) que identifican una línea, las columnas de Factura_Temp y de
' DatosComplementarios_Incidencias, la tabla de ventas cerradas (Ventas_Cerradas) y los textos de las incidencias.
Namespace Caja_Textil
    Public Module SECCION_FacturaTemporal
        ' Celdas de la rejilla de la venta con que se anula una línea: código, tipo, empleado y número de línea.
        Public Const DETALLE_Cod_Articulo As String = "codigo_item"
        Public Const DETALLE_Num_Serie As String = "tipo_venta_item"
        Public Const DETALLE_Cod_Barras As String = "codempleado_item"
        Public Const DETALLE_Num_Paquetes As String = "indice_item"
        ' Columnas de DatosComplementarios_Incidencias.
        Public Const CABECERA_Cod_Empleado As String = "Cod_Empleado"
        Public Const CABECERA_Horario As String = "Horario"
        Public Const CABECERA_Hora_Venta As String = "Hora_Venta"
        Public Const CABECERA_Cod_Cliente As String = "Cod_Cliente"
        Public Const CABECERA_Cod_Articulo As String = "Cod_Articulo"
        Public Const CABECERA_Num_Paquetes As String = "Num_Paquetes"
        Public Const CABECERA_Num_Piezas As String = "Num_Piezas"
        Public Const CABECERA_Importe As String = "Importe"
        Public Const CABECERA_Form_Pago As String = "Form_Pago"
        Public Const CABECERA_Num_Serie As String = "Num_Serie"
        Public Const CABECERA_Talla As String = "Talla"
        Public Const CABECERA_NombreTalla As String = "NombreTalla"
    End Module

    Public Module SECC_FacturaTemporal_Consultas
        ' Las doce columnas de la cabecera que se copian a la incidencia, en su orden (la segunda no se copia).
        Public Const CABECERA_EstadoFactura_Temp As String = "SELECT CODIGO_EMPLEADO, FACTURA, LINEA, RELLENO1, CODIGO, CANTIDAD_VENDIDA, RELLENO2, TOTAL_CON_IVA, RELLENO3, RELLENO4, TALLA, TIPO_TARIFA FROM Factura_Temp WHERE FACTURA = "
        Public Const VerificarSiFacturaYaCerrada_VentaSinCorregir_Inicio As String = "SELECT NumFactura, EsBoleta, Fecha, FormaPago FROM Ventas_Cerradas WHERE NumVenta = "
        Public Const VerificarSiFacturaYaCerrada_VentaSinCorregir_FIN As String = ""
        Public Const VerificarSiFacturaYaCerrada_FechaVentaSinCorregir_Inicio As String = "SELECT NumFactura, EsBoleta, Fecha, FormaPago FROM Ventas_Cerradas WHERE NumFactura IN (SELECT NumFactura FROM Ventas_Cerradas WHERE NumVenta = "
        Public Const CABECERA_EsBoleta_TT As String = " AND EsBoleta = "
        Public Const IND_FacturaVentaSinCorregir As String = "NumFactura"
        Public Const IND_EsBoleta As String = "EsBoleta"
        Public Const IND_FacturaVentaSinCorregir_fechaDeVentaSinCorr As String = "Fecha"
        Public Const IND_FacturaVentaSinCorregir_FormaPago As String = "FormaPago"
    End Module

    Public Module SeccionDatComple_Incidencia
        Public Const ID_VENTA_ANULADA As String = "VENTA_ANULADA"
        Public Const NO_PAGADA As Long = -1
        Public Const COD_EMPLEADO_ELIMINADO As String = "Empleado que elimina: "
        Public Const ID_FACTURA As String = "Factura: "
        Public Const SALTO_LINEA As String = vbCrLf
    End Module

    Public Module IncidenciasDC
        Public Const TIPO_ELIMINAR_FACTURA As String = "ELIMINAR_FACTURA"
        Public Const CAJERO_DC As String = "Cajero: "
    End Module

    Public Module FacturaFija
        Public Const _noAplicarTexto As String = "''"
        Public Const _noAplicarNumero As Long = -1
    End Module
End Namespace
