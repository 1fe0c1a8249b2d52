' Nombres que Venta usa como globales de la caja: columnas de
' la rejilla de líneas, tipos de promoción, nombres de tablas y columnas de las ventas, los datos de la venta nueva y
' dos ayudantes (existencias y cabecera de menú).
Imports UtilidadesNet
Imports App.CashDeskHelpers

Partial Public Class Venta
    ''' <summary>Columnas de la rejilla de líneas de frmCaja con que Venta busca una línea.</summary>
    Friend NotInheritable Class Cabecera
        Public Const Cantidad As String = "unidades_item"
        Public Const Codigo As String = "precio_unit_item"
        Public Const Tipo As String = "codigo_item"
        Public Const precioCoste As String = "tipoimpuesto_item"
        Public Const CodCarta As String = "CodMenu_item"
        Public Const NumFilaAgrupada As String = "orden"
        Public Const Solo_Comandera As String = "ProductoDeMenu"
    End Class

    ''' <summary>Tipos de promoción que cambian el precio de un producto leído por su código de barras.</summary>
    Friend Enum Promociones
        Agrupada = 1
        Agrupada_Descuento = 2
        Descuento_Invitacion = 3
        Descuento_Precio_1 = 4
    End Enum

    ' Columnas de la rejilla de líneas que BorrarDetalle_Factura_Temp toma de la fila.
    Private Const COD_ARTICULO As String = "CodProducto"
    Private Const COD_EMPLEADO As String = "codempleado_item"
    Private Const POS_CAMPO_LINEA As String = "indice_item"

    ' Tablas y columnas de las ventas.
    Private Const tabla_Ventas As String = "Ventas"
    Private Const tabla_Modificaciones As String = "ReferencialModificaciones"
    Private Const tabla_Cabecera_Ventas_Comision_Dividida_Temp As String = "Cabecera_Ventas_Comision_Dividida_Temp"
    Private Const cabNumVenta As String = "NumVenta"
    Private Const cabNumDeInsercion As String = "NumDeInsercion"
    Private Const cabPrecio As String = "Precio"
    Private Const cabCodCarta As String = "CodCarta"
    Private Const cabCodFam As String = "CodFam"
    Private Const cabCodSub As String = "CodSub"
    Private Const cabNomart As String = "Nomart"
    Private Const cabnomStockNomArt As String = "NomStock"
    Private Const cabTipoProducto As String = "TipoProducto"
    Private Const cabTIpo As String = "Tipo"
    Private Const cabVariosClientes As Integer = 0

    ' Datos de la venta nueva que NuevaVenta graba: el empleado que la abre y los de impresión de la caja.
    Private codEmpleadoActivo As Long
    Private ReadOnly Property CodigoVendedorVenta As String
        Get
            Return CStr(codEmpleadoActivo)
        End Get
    End Property
    Private ReadOnly Property nomImpresora As String
        Get
            Return ImpLocalPorDefecto
        End Get
    End Property
    Private ReadOnly Property nomImpresoraDestinoApertura As String
        Get
            Return ImpLocalPorDefecto
        End Get
    End Property
    Private ReadOnly Property nomImpresoraDestinoCierre As String
        Get
            Return ImpLocalPorDefecto
        End Get
    End Property
    Private disenoBoton As String = ""
    Private tamanioEtiquetas As String = ""
    Private nombreTrabajadorVenta As String = ""
    Private ReadOnly Property MonedaPagado As String
        Get
            Return simbolomoneda
        End Get
    End Property
    Private issimpleImpresora As Boolean
    Private ReadOnly Property lanzarComandayticket As Boolean
        Get
            Return chkImprimirCocina_Ticket
        End Get
    End Property
    Private nombreSalon As String = ""
    Private nombreMesa As String = ""
    Private ReadOnly Property tipoLineaVenta As String
        Get
            Return tipoLinea
        End Get
    End Property

    ' La venta sin precio la cierra el vendedor que la tiene abierta.
    Private ReadOnly Property gFactura As Venta
        Get
            Return Me
        End Get
    End Property
    Private ReadOnly Property gNumVendedor As Long
        Get
            Return codEmpleadoActivo
        End Get
    End Property
    Friend Sub ventaSinPrecio(ByVal vendedor As Long)
        codEmpleadoActivo = vendedor
    End Sub

    ''' <summary>La caja no lleva existencias por venta: todo producto se puede vender.</summary>
    Private Function verificarStock(ByVal bd As ConexionNet, ByVal item As Object, ByVal unidades As Double, ByVal tipo As String, ByVal grid As DataGridView, ByVal avisar As Boolean) As Boolean
        Return True
    End Function

    ''' <summary>Graba en la cabecera de la venta los contadores de comensales y platos de los menús.</summary>
    Private Sub ModificarCabecera_Factura_temp_menu(ByVal comensales As Integer, ByVal salidas As Integer, ByVal extras As Integer, ByVal numventa As Long)
        Using orden As New OleDb.OleDbCommand("UPDATE ventas SET pax = ?, salidas = ?, extras = ? WHERE numVenta = ?", Connection)
            orden.Parameters.AddWithValue("@pax", comensales)
            orden.Parameters.AddWithValue("@salidas", salidas)
            orden.Parameters.AddWithValue("@extras", extras)
            orden.Parameters.AddWithValue("@venta", numventa)
            orden.ExecuteNonQuery()
        End Using
    End Sub
End Class
