' Builds and stores detail rows for a numbered document (numAbono) tied to a real invoice. It
' reads each row of Facturas_Detalles_modificador for a given NumFactura and turns it into an
' insert string. It then puts stock back for that row, either into the lot recorded for the real
' invoice or into the product's plain stock counter with a history entry. Only after that stock
' step does it insert the detail row itself.
Imports System.Data.OleDb
Imports UtilidadesNet
Imports FacturacionElectronicaPV.FuncionesProductosLotes
Imports Caja.A

Partial Public Class Venta

    ''' <summary>
    ''' Passed unchanged to every Update_BD_Local and Insert_BD_Local call below; this method only
    ''' reads it and never assigns it.
    ''' </summary>
    Private mCodVendedor As String
    ''' <summary>
    ''' Passed with mCodVendedor to every local update and insert call; only read here.
    ''' </summary>
    Private mEsMesa As Boolean

    ''' <summary>
    ''' NumFactura picks the source rows, while numFacturaReal and numAbono are written into each
    ''' new detail string. Each reader row runs three steps in order: build the detail string,
    ''' adjust stock, then insert the detail, so a row whose stock step throws is never inserted.
    ''' </summary>
    Sub GrabarDetalle_Abono(bd As ConexionNet, numAbono As Long, NumFactura As Long, numFacturaReal As Long, esBOleta As Boolean)
        Dim numHistoricoStock As Long = NumAutoDocumento(bd, numFacturaReal)
        Dim sql_Historico As String = ""

        Dim sSQL_Detalle As String = ""
        Dim sSQL As String
        ' NumFactura is joined in as a bare number, so rows are matched on its numeric value.
        sSQL = "SELECT FAC.* from Facturas_Detalles_modificador as FAC WHERE FAC.NumFactura =  " & NumFactura
        Dim dtUnidadMedida As DataTableReader

        ' The reader is walked forward once, so every column value must be read inside the loop
        ' for the current row.
        dtUnidadMedida = bd.ConsultaBD_DataTableReader(sSQL)
        While dtUnidadMedida.Read
            'ESTO ES PARA Los detalles
            sSQL_Detalle = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(6010) & numFacturaReal & "'"
            sSQL_Detalle = sSQL_Detalle & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(141838) & numAbono & "'"
            sSQL_Detalle = sSQL_Detalle & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(6035) & dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1117)) & "'"
            sSQL_Detalle = sSQL_Detalle & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(6050) & dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(3268)) & "'"
            sSQL_Detalle = sSQL_Detalle & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(53105) & dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(96852)) & "'"
            sSQL_Detalle = sSQL_Detalle & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(53124) & dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(3340)) & "'"
            sSQL_Detalle = sSQL_Detalle & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(61184) & dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(61205)) & "'"
            sSQL_Detalle = sSQL_Detalle & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(96869) & dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(3679)) & "'"
            sSQL_Detalle = sSQL_Detalle & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(53139) & dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(96886)) & "'"
            ' IIf keeps -1 as -1 and turns any other value into 0; for example, a stored 1 or 5 is
            ' written as 0.
            sSQL_Detalle = sSQL_Detalle & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(96909) & IIf(dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(91773)) = -1, -1, 0) & "'"
            sSQL_Detalle = sSQL_Detalle & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(6318) & IIf(dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(4889)) = -1, -1, 0) & "'"
            sSQL_Detalle = sSQL_Detalle & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(6382) & IIf(dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(3818)) = -1, -1, 0) & "'"
            ' A DBNull in this column is replaced by the text from the lookup with index 6007; any
            ' other value is written as read.
            sSQL_Detalle = sSQL_Detalle & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(61971) & IIf(IsDBNull(dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(48061))), A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(6007), dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(48061))) & "'"
            sSQL_Detalle = sSQL_Detalle & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(61165) & dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(3951)) & "'"
            sSQL_Detalle = sSQL_Detalle & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(96924) & dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(4033)) & "'"
            sSQL_Detalle = sSQL_Detalle & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(6235) & dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(96951)) & "'"
            sSQL_Detalle = sSQL_Detalle & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(6260) & dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(5527)) & "'"
            sSQL_Detalle = sSQL_Detalle & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(911) & dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(760)) & "'"
            sSQL_Detalle = sSQL_Detalle & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(135892) & dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(48040)) & "'"
            ' A DBNull here becomes 0, so the inserted string never holds an empty value at this
            ' position.
            sSQL_Detalle = sSQL_Detalle & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(6445) & IIf(IsDBNull(dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(4330))), 0, dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(4330))) & "'"

            ' A new connection wrapper is built for each row from bd._conexion and used only by
            ' the lot functions below.
            Dim conLotes As New FacturacionElectronicaPV.ConexionNet(bd._conexion)
            ' The lot path runs only when the product uses lots and both ProductoGestionaStock and
            ' ProductoNoGestionaStock return False for it. Every other product goes to the plain
            ' stock path in the Else branch.
            If ProductoUsaLotes(conLotes, dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1117))) AndAlso Not ProductoGestionaStock(dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1117))) AndAlso Not Me.ProductoNoGestionaStock(dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1117))) Then
                ' With late binding these conversions throw InvalidCastException if the column
                ' holds DBNull, so lot products must have these three columns filled.
                Dim idProducto As Long = dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1117))
                Dim idLoteVentaTemp As Long = dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(760))
                Dim cantidadTemp As Double = dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(2106))


                ' Looks up the lot recorded for the real invoice by the row's lot id and product.
                ' When none is found, the code falls back to the plain stock adjustment instead of
                ' a lot adjustment.
                Dim loteVenta As LoteConsumo = LeerLoteFacturaReal(conLotes, numFacturaReal, idLoteVentaTemp, idProducto)
                If loteVenta Is Nothing Then
                    If Not Me.ProductoNoGestionaStock(dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1117))) Then
                        Dim sSQL2 = ""

                        sSQL2 = ""
                        ' The new stock is StockActual minus this row's value in the column read
                        ' with index 96852. For example, a stock of 10 and a value of 3 gives 7,
                        ' while a value of -3 gives 13.
                        sSQL2 = sSQL2 & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(136291) & (Me.StockActual(bd, dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1117))) + -dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(96852))) & "'"

                        ' The new stock value is written for the product whose id is appended to
                        ' the last string argument.
                        Dim filasStock As Integer = bd.Update_BD_Local(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10450), sSQL2, mCodVendedor, mEsMesa, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(60842) & dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1117)), False, "", "", "", -1L)

                        sql_Historico = ""
                        ' The history string repeats the product, the value from column 3268 and
                        ' the same negated amount applied to stock, so the history matches the
                        ' change just made.
                        sql_Historico = sql_Historico & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(61893) & dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1117)) & "'"
                        sql_Historico = sql_Historico & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(135915) & dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(3268)) & "'"
                        sql_Historico = sql_Historico & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(135930) & -dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(96852)) & "'"
                        ' ToShortDateString follows the current culture, so the stored date format
                        ' depends on the machine's regional settings.
                        sql_Historico = sql_Historico & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(859) & Now.ToShortDateString & "'"
                        sql_Historico = sql_Historico & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(135949) & numFacturaReal & "'"
                        sql_Historico &= A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(141859)


                        ' The history insert comes after the stock update, so it records a change
                        ' that has already been applied.
                        Call bd.Insert_BD_Local(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(135994), sql_Historico, mCodVendedor, mEsMesa, "")
                    End If
                Else
                    'ponemos de nuevo el stock al producto
                    SumarStockLote(conLotes, loteVenta.IdLote, cantidadTemp)
                    GrabarSalidaHistoricoStock_Lote(conLotes, idProducto.ToString, dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(5487)), cantidadTemp, numFacturaReal, True, loteVenta.IdLote, loteVenta.Lote, loteVenta.FechaCaducidad)
                End If
            Else
                ' Performs the same stock update and history insert as the fallback inside the lot
                ' branch above. Any change to one block should be made to the other so both paths
                ' adjust stock the same way.
                If Not Me.ProductoNoGestionaStock(dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1117))) Then
                    Dim sSQL2 = ""

                    sSQL2 = ""
                    ' Uses the same formula as the lot fallback: current stock plus the negated
                    ' column value.
                    sSQL2 = sSQL2 & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(136291) & (Me.StockActual(bd, dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1117))) + -dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(96852))) & "'"

                    Call bd.Update_BD_Local(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10450), sSQL2, mCodVendedor, mEsMesa, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(60842) & dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1117)), False, "", "", "", -1L)

                    sql_Historico = ""
                    sql_Historico = sql_Historico & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(61893) & dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1117)) & "'"
                    sql_Historico = sql_Historico & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(135915) & dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(3268)) & "'"
                    sql_Historico = sql_Historico & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(135930) & -dtUnidadMedida(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(96852)) & "'"
                    sql_Historico = sql_Historico & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(859) & Now.ToShortDateString & "'"
                    sql_Historico = sql_Historico & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(135949) & numFacturaReal & "'"
                    sql_Historico &= A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(141859)


                    Call bd.Insert_BD_Local(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(135994), sql_Historico, mCodVendedor, mEsMesa, "")
                End If
            End If

            ' The detail is inserted for every row, whichever stock branch ran or whether stock
            ' was touched at all.
            Call bd.Insert_BD_Local(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(141874), sSQL_Detalle, mCodVendedor, mEsMesa, "")

        End While

    End Sub

End Class
