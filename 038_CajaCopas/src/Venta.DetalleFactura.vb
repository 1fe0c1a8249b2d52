' Saves the lines of a temporary sale as invoice or receipt detail rows. It applies a discount and
' a surcharge percentage to each line's prices and books the products each line consumes.
' GrabarDetalle_Factura takes one running index from NextTicketNumber. Then, for every line, it
' logs a movement through LogError when HasRecord finds nothing, calls ProcessProductOutput, and
' inserts the detail row. ProcessProductOutput passes a code, and for codes found by ExistsByCode
' each of its listed components, to grabarSalidaProducto, which either lowers the quantity
' directly or delegates to BajaProductoConsumoInterno. The whole run is bracketed by a mark on one
' helper key.
Imports Microsoft.VisualBasic.CompilerServices

Partial Public Class Venta
    Public Sub GrabarDetalle_Factura(bd As UtilidadesNet.ConexionNet, numFacReal As Long, NumVentaTemp As Long,
                                     AbonoVenta As Boolean, codCliente As Long, esBoleta As Boolean,
                                     porcentajeDescuento As Double, importeRecargo As Double, porcentajeRecargo As Double)
        ' Waits on key text 93792 and marks it before any work. The Finally clears the mark
        ' whether the body completes or throws.
        App.CashDeskHelpers.WaitUntilAvailable(App.StringTable.GetText(93792))
        App.CashDeskHelpers.MarkLocalUpdated(App.StringTable.GetText(93792))
        Try
        Dim sql As String
        Dim sql2 As String
        Dim PrecioFinal As Double
        Dim PrecioCompra As Double
        Dim PrecioFinalInicial As Double
        Dim DescuentoProducto As Double
        Dim RecargoProducto As Double
        Dim PrecioOriginal As Double


        ' The index is fetched once. ProcessProductOutput takes it ByRef and advances it, so
        ' indices keep increasing across all lines of the sale.
        Dim indice As Integer = NextTicketNumber()
        'Grabar los detalles
        sql2 = App.StringTable.GetText(108827) & NumVentaTemp
        Dim dr55 As DataTableReader = bd.ConsultaBD_DataTableReader(sql2)

        'RecogerPrecio Producto Elaborado
        While dr55.Read
            PrecioOriginal = dr55.Item(App.StringTable.GetText(667))

            ' The discount is a plain percentage of column 667, so 50 at 10% gives 5.
            DescuentoProducto = PrecioOriginal * (porcentajeDescuento / 100)
            ' Adds column 713 (0 when null) to the discount. The sum and 3 are passed through late
            ' binding to the System.Math method named by text 3708, and the result is converted to
            ' Double.
            PrecioFinalInicial = CDbl(NewLateBinding.LateGet(Nothing, GetType(System.Math), App.StringTable.GetText(3708), New Object() {DescuentoProducto + IIf(IsDBNull(dr55.Item(App.StringTable.GetText(713))), 0, dr55.Item(App.StringTable.GetText(713))), 3}, Nothing, Nothing, Nothing))
            ' The surcharge applies to column 667 minus PrecioFinalInicial, so 50 and 5 at 10%
            ' give 4.5. That amount is stored, rounded to three places, in PrecioCompra.
            RecargoProducto = (PrecioOriginal - PrecioFinalInicial) * (porcentajeRecargo / 100)
            PrecioCompra = System.Math.Round(RecargoProducto, 3)
            Dim PrecioFinal2 As Double = IIf(IsDBNull(dr55.Item(App.StringTable.GetText(1208))), 0, dr55.Item(App.StringTable.GetText(1208)))
            Dim desProd = PrecioFinal2 * (porcentajeDescuento / 100)
            Dim recProd = PrecioFinal2 * (porcentajeRecargo / 100)

            ' Both percentages apply to the same base, column 1208 (0 when null). 100 with 10% off
            ' and 5% on gives 100 - 10 + 5 = 95, rounded to four places.
            PrecioFinal = PrecioFinal2 - desProd + recProd
            PrecioFinal = System.Math.Round(PrecioFinal, 4)

            ' With tax included, PrecioFinal keeps the value from column 1208. Otherwise it is
            ' recomputed from column 667 less the discount plus the surcharge, scaled by column
            ' 115566 as a percentage: 50 - 5 + 0 at 21 gives 9.45.
            If App.CashDeskHelpers.hayIVAincluido Then
            Else
                Dim total = PrecioOriginal - DescuentoProducto + RecargoProducto
                PrecioFinal = total * (dr55.Item(App.StringTable.GetText(115566)) / 100)
                PrecioFinal = System.Math.Round(PrecioFinal, 4)
            End If

            sql = App.StringTable.GetText(4118) & numFacReal & App.StringTable.GetText(4143)
            sql = sql & App.StringTable.GetText(4146) & ValorSQL(dr55.Item(App.StringTable.GetText(3582))) & App.StringTable.GetText(4143)
            sql = sql & App.StringTable.GetText(4161) & ValorSQL(dr55.Item(App.StringTable.GetText(599))) & App.StringTable.GetText(4143)
            sql = sql & App.StringTable.GetText(52988) & ValorSQL(dr55.Item(App.StringTable.GetText(82333))) & App.StringTable.GetText(4143)
            sql = sql & App.StringTable.GetText(53007) & ValorSQL(dr55.Item(App.StringTable.GetText(667))) & App.StringTable.GetText(4143)
            ' The three computed prices are joined as plain numbers, while the copied columns go
            ' through ValorSQL.
            sql = sql & App.StringTable.GetText(66352) & PrecioFinalInicial & App.StringTable.GetText(4143)
            sql = sql & App.StringTable.GetText(82350) & PrecioCompra & App.StringTable.GetText(4143)
            sql = sql & App.StringTable.GetText(53022) & ValorSQL(dr55.Item(App.StringTable.GetText(82367))) & App.StringTable.GetText(4143)
            ' Only an exact -1 survives in these three flags; any other value is written as 0.
            sql = sql & App.StringTable.GetText(82390) & IIf(dr55.Item(App.StringTable.GetText(78465)) = -1, -1, 0) & App.StringTable.GetText(4143)
            sql = sql & App.StringTable.GetText(4444) & IIf(dr55.Item(App.StringTable.GetText(1071)) = -1, -1, 0) & App.StringTable.GetText(4143)
            sql = sql & App.StringTable.GetText(4508) & IIf(dr55.Item(App.StringTable.GetText(1100)) = -1, -1, 0) & App.StringTable.GetText(4143)
            sql = sql & App.StringTable.GetText(67050) & ValorSQL(IIf(IsDBNull(dr55.Item(App.StringTable.GetText(26498))), App.StringTable.GetText(4115), dr55.Item(App.StringTable.GetText(26498)))) & App.StringTable.GetText(4143)
            sql = sql & App.StringTable.GetText(66333) & PrecioFinal & App.StringTable.GetText(4143)
            sql = sql & App.StringTable.GetText(82405) & ValorSQL(dr55.Item(App.StringTable.GetText(1299))) & App.StringTable.GetText(4143)
            sql = sql & App.StringTable.GetText(4346) & ValorSQL(dr55.Item(App.StringTable.GetText(82432))) & App.StringTable.GetText(4143)
            sql = sql & App.StringTable.GetText(4371) & ValorSQL(dr55.Item(App.StringTable.GetText(3635))) & App.StringTable.GetText(4143)
            sql = sql & App.StringTable.GetText(115591) & ValorSQL(dr55.Item(App.StringTable.GetText(1473))) & App.StringTable.GetText(4143)
            sql = sql & App.StringTable.GetText(4402) & ValorSQL(dr55.Item(App.StringTable.GetText(171))) & App.StringTable.GetText(4143)
            sql = sql & App.StringTable.GetText(4571) & ValorSQL(IIf(IsDBNull(dr55.Item(App.StringTable.GetText(1577))), 0, dr55.Item(App.StringTable.GetText(1577)))) & App.StringTable.GetText(4143)

            ' When HasRecord finds no row for the code, a movement row is logged with the line's
            ' warehouse (column 3595) and quantity (column 508). The output step below runs either
            ' way.
            If Not HasRecord(dr55.Item(App.StringTable.GetText(3582))) Then
                LogError(dr55.Item(App.StringTable.GetText(3582)), dr55.Item(App.StringTable.GetText(3595)), dr55.Item(App.StringTable.GetText(508)), numFacReal, AbonoVenta)
            End If
            'recorremos el producto elaborado por si es lineal cuales son los productos que lo componen y los grabamos en productos lineales

            ProcessProductOutput(dr55.Item(App.StringTable.GetText(3582)), dr55.Item(App.StringTable.GetText(508)), numFacReal, indice)

            ' Detail rows go to table text 82455 for invoices and to 82486 for receipts. The
            ' insert comes after the product output step for the same line.
            If Not esBoleta Then
                bd.Insert_BD_Local(App.StringTable.GetText(82455), sql, _tienda, _migracion, "")
            Else
                bd.Insert_BD_Local(App.StringTable.GetText(82486), sql, _tienda, _migracion, "")
            End If

        End While
        dr55.Close()

        Finally
            App.CashDeskHelpers.MarkLocalDeleted(App.StringTable.GetText(93792))
        End Try
    End Sub

    ''' <summary>
    ''' True when query 115614 with the code returns a row on Connection2. The reader is closed
    ''' before the function returns.
    ''' </summary>
    Private Function HasRecord(codPedido As String) As Boolean
        Dim salir As Boolean = False
        Dim dtr As DataTableReader = App.CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(App.StringTable.GetText(115614) & codPedido)
        If dtr.Read Then
            salir = True
        End If
        dtr.Close()
        Return salir
    End Function
    ''' <summary>
    ''' Writes to table text 115814, the same table BajaProductoConsumoInterno uses for its movement
    ''' rows. An abono gets the fixed fragment 115788; otherwise 115803 is written with tipo, which
    ''' is 2 unless given.
    ''' </summary>
    Private Sub LogError(cod As String, Almacen As String, cantidad As Double, numFacReal As Long, AbonoVenta As Boolean, Optional tipo As Integer = 2)
        Dim extra_fields As String = ""
        extra_fields &= App.StringTable.GetText(66972) & cod & App.StringTable.GetText(4143)
        extra_fields &= App.StringTable.GetText(115739) & Almacen & App.StringTable.GetText(4143)
        extra_fields &= App.StringTable.GetText(115754) & cantidad & App.StringTable.GetText(4143)
        extra_fields &= App.StringTable.GetText(43744) & Date.Now.ToShortDateString & App.StringTable.GetText(4143)
        extra_fields &= App.StringTable.GetText(115773) & numFacReal & App.StringTable.GetText(4143)
        If AbonoVenta Then
            extra_fields &= App.StringTable.GetText(115788)
        Else
            extra_fields &= App.StringTable.GetText(115803) & tipo & App.StringTable.GetText(4143)
        End If
        App.CashDeskHelpers.Connection2.Insert_BD_Local(App.StringTable.GetText(115814), extra_fields, _tienda, _migracion, "")

    End Sub
    ''' <summary>
    ''' For a code that ExistsByCode finds, the code itself is recorded first. Each component row
    ''' then gets cantidad divided by its column 31618, so 2 with a divisor of 4 gives 0.5, and
    ''' indice advances once per component. Any other code is recorded once, and indice advances by
    ''' one.
    ''' </summary>
    Private Sub ProcessProductOutput(cod As String, cantidad As Double, numFactura As String, ByRef indice As Integer, Optional tipo As Integer = 2)
        If ExistsByCode(cod) Then
            grabarSalidaProducto(cod, cantidad, False, numFactura, indice, -1, tipo)
            Dim dtr As DataTableReader = App.CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(App.StringTable.GetText(115843) & cod)
            While dtr.Read
                grabarSalidaProducto(dtr.Item(App.StringTable.GetText(115970)), cantidad * (1 / dtr.Item(App.StringTable.GetText(31618))), True, numFactura, indice, cod, tipo)
                indice += 1
            End While
        Else
            grabarSalidaProducto(cod, cantidad, False, numFactura, indice, -1, tipo)
            indice += 1
        End If
    End Sub
    ''' <summary>
    ''' The quantity is rounded to three places through FormatNumber's text, so 0.33333 becomes
    ''' 0.333. Nothing is written when the product query finds no row.
    ''' </summary>
    Public Sub grabarSalidaProducto(ByVal cod As String, cantidad As Double, productoElaborado As Boolean, NumFactura As Double, indice As Integer, codProductoElaborado As Long, Optional tipo As Integer = 2)
        cantidad = FormatNumber(cantidad, 3)
        Dim consulta As String = App.StringTable.GetText(115995) & cod
        Dim dr2 As DataTableReader = App.CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(consulta)
        If dr2.Read Then

            ' Components go to BajaProductoConsumoInterno along with the elaborated code.
            If productoElaborado Then
                Dim almacen As String = dr2.Item(App.StringTable.GetText(13605))
                Dim stockActual As Double = dr2.Item(App.StringTable.GetText(116072))
                If dr2.Item(App.StringTable.GetText(116083)) > cantidad Then
                    BajaProductoConsumoInterno(cod, cantidad, NumFactura, indice, codProductoElaborado, tipo)

                Else

                    BajaProductoConsumoInterno(cod, cantidad, NumFactura, indice, codProductoElaborado, tipo)
                End If
            Else
                Dim campos As String = ""
                ' A whole product only has its column 33338 lowered by cantidad, so 10 - 2.5 =
                ' 7.5.
                campos &= App.StringTable.GetText(116122) & (dr2.Item(App.StringTable.GetText(33338)) - cantidad) & App.StringTable.GetText(4143)


                App.CashDeskHelpers.Connection2.Update_BD_Local(App.StringTable.GetText(14037), campos, _tienda, _migracion, App.StringTable.GetText(65981) & cod, False, "", "", "", -1)
            End If

        End If
        ' The reader is closed whether or not a row was found.
        dr2.Close()

    End Sub
End Class
