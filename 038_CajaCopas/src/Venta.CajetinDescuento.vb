' Opens the cash drawer configured for this terminal and applies a sale-wide discount to the lines
' of the current sale. AbrirCajetin reads the terminal's configTicket row and passes its drawer
' port, open command and up to five semicolon-separated parameters to the drawer class.
' AplicarDescuento turns a percentage or a currency amount into a percentage. ApplyDiscountToRows
' then rewrites each grid row, saves it, re-splits shared-seller amounts and refreshes the header
' totals and the total box through ModificarTotalesCabeceraFactura. TerminarVentaSinPrecio walks
' the temporary lines of a no-price sale and records product output under one new ticket number.
Imports System.Data.OleDb

Imports App
Imports UtilidadesNet

Partial Public Class Venta
    Public Sub AbrirCajetin(bd As ConexionNet, con As OleDbConnection)
        Dim habilitarAbrirCajetin As Boolean = True

        ' The terminal is matched by the client address, with single quotes doubled so the value
        ' stays inside the SQL literal.
        Dim sqlTicket As String = "SELECT * FROM configTicket WHERE equipo='" & Replace(CashDeskHelpers.ClientAddress, "'", "''") & "' "
        Dim dTicket = bd.ConsultaBD_DataTableReader(sqlTicket)
        If dTicket.Read Then
            ' The drawer opens only when a configTicket row exists and confcajon is not null;
            ' otherwise the method does nothing.
            If Not IsDBNull(dTicket("confcajon")) Then
                'cutarlo y ponerlo en variables

                Dim parCajon1 As String = ""
                Dim parCajon2 As String = ""
                Dim parCajon3 As String = ""
                Dim parCajon4 As String = ""
                Dim parCajon5 As String = ""

                ' Each part is taken only if that index exists, so "a;b" gives parCajon1 "a" and
                ' parCajon2 "b" while the other three stay empty; parts beyond the fifth are
                ' ignored.
                If UBound(Split(dTicket("confcajon"), ";")) >= 0 Then parCajon1 = Split(dTicket("confcajon"), ";")(0)
                If UBound(Split(dTicket("confcajon"), ";")) >= 1 Then parCajon2 = Split(dTicket("confcajon"), ";")(1)
                If UBound(Split(dTicket("confcajon"), ";")) >= 2 Then parCajon3 = Split(dTicket("confcajon"), ";")(2)
                If UBound(Split(dTicket("confcajon"), ";")) >= 3 Then parCajon4 = Split(dTicket("confcajon"), ";")(3)
                If UBound(Split(dTicket("confcajon"), ";")) >= 4 Then parCajon5 = Split(dTicket("confcajon"), ";")(4)

                ' A null command is passed as an empty string.
                Dim comandoAbrirCajetin As String = IIf(IsDBNull(dTicket("comandoAbrirCajetin")), "", dTicket("comandoAbrirCajetin"))

                Dim cajaDeMonedas As New Impresoras.CajonMonedas

                cajaDeMonedas.Abrir(dTicket("puertocajon"), comandoAbrirCajetin, parCajon1, parCajon2, parCajon3, parCajon4, parCajon5)
                habilitarAbrirCajetin = False
            End If
        End If

    End Sub
#Region "Descuentos"

    Public Sub AplicarDescuento(bd As ConexionNet, tipo As String, importe As Double, grid As DataGridView, cajaTotal As TextBox)
        Dim impDescCalculado As Double

        ' A tipo other than "%" or "€" leaves the percentage at 0, so the rows are recalculated
        ' and saved with no discount.
        Select Case tipo
            Case "%"
                impDescCalculado = importe

            Case "€"
                ' CDbl throws on non-numeric text, and a box total of 0 makes the Double division
                ' give infinity or NaN instead of raising.
                Dim subTotalFactura As Double = CDbl(cajaTotal.Text)
                ' The amount becomes a percentage of the box total. With importe 5 and a box total
                ' of 50 this passes 10, so each line is reduced by 10%.
                impDescCalculado = (importe / subTotalFactura) * 100

        End Select

        ApplyDiscountToRows(bd, CashDeskHelpers.CurrentSaleNumber, impDescCalculado, grid, cajaTotal)

    End Sub

    Private Sub ApplyDiscountToRows(bd As ConexionNet, numVenta As Long, impdescuento As Double, grid As DataGridView, cajatotal As TextBox)

        Dim subtotalProsupuesto As Double
        Dim descuentoCalculado As Double
        Dim imponiblePresupuesto As Double
        Dim baseImpDescuento As Double
        Dim impuesto As Double
        Dim impuestoOtroAplicado As Double
        Dim calcComision As Double
        Dim lineaid As Long

        ' The discount is taken from each row's current subTotal, so applying 10% twice to 100
        ' gives 90 and then 81.
        For Each fila As DataGridViewRow In grid.Rows
            subtotalProsupuesto = CDbl(fila.Cells("subTotal").Value)
            calcComision = CDbl(fila.Cells("calcComision").Value)


            ' With subTotal 40 and 10%, the discount is 4 and the new base is 36.
            descuentoCalculado = subtotalProsupuesto * (impdescuento / 100)
            imponiblePresupuesto = subtotalProsupuesto - descuentoCalculado
            baseImpDescuento = subtotalProsupuesto - descuentoCalculado
            ' Both taxes are computed on the discounted base, using the global tax type and the
            ' row's own tax codes.
            impuesto = ObtenerValorImpuesto(CashDeskHelpers.gTipoImpuesto, baseImpDescuento, fila.Cells("tipoimpuesto").Value)
            impuestoOtroAplicado = ObtenerValorImpuesto(CashDeskHelpers.gTipoImpuesto, baseImpDescuento, fila.Cells("tipoimpuestoOtro").Value)

            fila.Cells("subTotal").Value = Math.Round(imponiblePresupuesto, CashDeskHelpers.RoundingDigits)
            fila.Cells("cantDescuento").Value = Math.Round(descuentoCalculado, 4)
            fila.Cells("impuestoValor").Value = Math.Round(impuesto, 3)
            fila.Cells("impuestoOtroValor").Value = Math.Round(impuestoOtroAplicado, 3)

            ' The row is saved with its new values before its shared-seller split is redone.
            GrabarDetalleFacturaTemp(bd, fila, False)


            lineaid = CLng(fila.Cells("id").Value)


            ' Shared-seller amounts are re-split only for rows whose id is -1.
            If lineaid = -1 Then

                Dim addc As List(Of Long) = GetSharedSellerCodes(bd, CashDeskHelpers.CurrentSaleNumber, CLng(fila.Cells("articuloId").Value), fila.Cells("tipoitem").Value)

                ' The discounted net is shared equally, so 36 across three sellers gives 12 each.
                ' With no sellers the loop below adds nothing.
                Dim compartidoImporteLinea = imponiblePresupuesto / addc.Count

                ' Existing shares are deleted first so that adding them again does not duplicate
                ' them. articuloId is used as the line number.
                Dim qryEliminar As String = "DELETE FROM ventasCompartidas WHERE numLinea=" & fila.Cells("articuloId").Value & " AND numVenta=" & numVenta & " AND tipo='" & Replace(CStr(fila.Cells("tipoitem").Value), "'", "''") & "' "
                bd.GrabacionBD(qryEliminar)

                For Each codEmp In addc
                    AñadirEmpleadoVentaCompartidaTemp(bd, numVenta, codEmp, CLng(fila.Cells("articuloId").Value), fila.Cells("tipoitem").Value, compartidoImporteLinea, obtenerComisionCompartidaXCodEmpleado(bd, codEmp))
                Next

            End If

            ' Header totals and the box are refreshed after every row, not once at the end.
            ModificarTotalesCabeceraFactura(bd, numVenta, cajatotal)


        Next

    End Sub


    Public Sub ModificarTotalesCabeceraFactura(bd As ConexionNet, numVenta As Long, cajatotal As TextBox)


        Dim sqlTotales As String = " SELECT impuestoValorTotal, impuestoOtroValorTotal,  importeSinIVA , importe FROM ventas WHERE numVenta=" & numVenta

        Dim dTotales = bd.ConsultaBD_DataTableReader(sqlTotales)

        ' When a header row exists, the values just read are written back with nulls replaced by
        ' 0.
        If dTotales.Read Then

            Dim newSql As String = " SET impuestoValorTotal= " & IIf(IsDBNull(dTotales("impuestoValorTotal")), 0, dTotales("impuestoValorTotal")) & ";"
            newSql &= " impuestoOtroValorTotal= " & IIf(IsDBNull(dTotales("impuestoOtroValorTotal")), 0, dTotales("impuestoOtroValorTotal")) & ";"
            newSql &= " importeSinIVA= " & IIf(IsDBNull(dTotales("importeSinIVA")), 0, dTotales("importeSinIVA")) & ";"
            newSql &= " importe= " & IIf(IsDBNull(dTotales("importe")), 0, dTotales("importe")) & ";"

            bd.Update_BD_Local("ventas", newSql, "", False, " WHERE numVenta=" & numVenta, False, "", "", "", -1L)

            ' The box total is the main tax plus the net without tax, so 3.78 and 36 give 39.78.
            ' The second tax is not added. Text and Tag both receive the same formatted value.
            Dim ImpPresAntesRedondeoEnPresupuesto As Double = IIf(IsDBNull(dTotales("impuestoValorTotal")), 0, dTotales("impuestoValorTotal")) + IIf(IsDBNull(dTotales("importeSinIVA")), 0, dTotales("importeSinIVA"))
            ImpPresAntesRedondeoEnPresupuesto = CashDeskHelpers.RoundToThousandth(ImpPresAntesRedondeoEnPresupuesto)
            cajatotal.Text = FormatNumber(ImpPresAntesRedondeoEnPresupuesto, CashDeskHelpers.RoundingDigits)
            cajatotal.Tag = FormatNumber(ImpPresAntesRedondeoEnPresupuesto, CashDeskHelpers.RoundingDigits)

        Else

            ' When there is no header row for the sale, zeros are written and the box shows zero.
            Dim newSql As String = " SET impuestoValorTotal= " & 0 & ";"
            newSql &= " impuestoOtroValorTotal= " & 0 & ";"
            newSql &= " importeSinIVA= " & 0 & ";"
            newSql &= " importe= " & 0 & ";"

            bd.Update_BD_Local("ventas", newSql, "", False, " WHERE numVenta=" & numVenta, False, "", "", "", -1L)

            Dim cero As Double = 0
            cajatotal.Text = FormatNumber(cero, CashDeskHelpers.RoundingDigits)
            cajatotal.Tag = FormatNumber(cero, CashDeskHelpers.RoundingDigits)
        End If


    End Sub


    Private Function GetSharedSellerCodes(bd As ConexionNet, numventa As Long, linea As Long, tipo As String) As List(Of Long)

        Dim listaempleados As New List(Of Long)

        ' Seller codes are returned in read order, and duplicates are kept.
        Dim dVentasCompartidas = bd.ConsultaBD_DataTableReader("SELECT codEmpleado FROM ventasCompartidas WHERE numventa=" & numventa & " AND numLinea=" & linea & " AND tipo='" & Replace(tipo, "'", "''") & "' ")
        While dVentasCompartidas.Read
            listaempleados.Add(dVentasCompartidas("codEmpleado"))
        End While


        Return listaempleados
    End Function

    Public Sub TerminarVentaSinPrecio(bd As ConexionNet, numventaTemp As Long)

        gFactura.ventaSinPrecio(gNumVendedor)

        ' From here on, any runtime error moves on to the next statement, so a failing line does
        ' not stop the loop.
        On Error Resume Next

        ' One ticket number is shared by every line of the sale.
        Dim idconteo As Integer = NextTicketNumber()

        Dim sqlVentaTemporalArticulos As String = "SELECT * FROM ventasTemp WHERE numVentaTemp=" & numventaTemp

        Dim dVentas As DataTableReader
        dVentas = bd.ConsultaBD_DataTableReader(sqlVentaTemporalArticulos)
        While dVentas.Read
            ' Lines whose article has no record are logged, and their output is still processed.
            If Not HasRecord(dVentas("articuloId")) Then
                LogError(dVentas("articuloId"), dVentas("Cantidad"), dVentas("Importe"), numventaTemp, False, 2)
            End If
            ProcessProductOutput(dVentas("articuloId"), dVentas("Cantidad"), numventaTemp, idconteo, 2)
        End While
        dVentas.Close()

    End Sub


#End Region

End Class
