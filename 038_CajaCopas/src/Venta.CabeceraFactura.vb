' Records the header of a finished invoice or boleta from a temporary sale, and keeps a sale's
' lines and totals in step while it is being edited. GrabarCabecera_Factura picks the sale date,
' reads the temporary sale row, works out the discounted base and the surcharge, and inserts the
' header. When prices exclude tax, it calls CalcularImpuestosDetalle to get the surcharge. Each
' row-editing method changes the detail data first and then calls ModificarTotalesCabeceraFactura,
' so the stored totals and the on-screen total box follow every change. Query and field texts come
' from StringTable by number.
Imports UtilidadesNet
Imports App

Partial Public Class Venta

    Public Sub GrabarCabecera_Factura(bd As ConexionNet, identificador As String,
                                      numFacReal As Long, NumVentaTemporal As Long,
                                      FormaPago As String, pagaTarjeta As Double,
                                      ventayaCerrada As Boolean, AbonoVenta As Boolean,
                                      fechaCaja As Date, porcentajeDescuento As Double,
                                      importeRecargo As Double, porcentajeRecargo As Double, esBoleta As Boolean,
                                      Optional ByVal importeBonoDenda As Double = 0)

        Dim fechaVenta As Date
        Dim cadsql As String
        ' A sale that was already closed keeps the date from obtenerFechaVentaYaCerrada. A new
        ' sale uses fechaCaja when it is not today, and the current sale day otherwise.
        If ventayaCerrada Then
            Dim NumBaseCierre As Long = -1
            fechaVenta = obtenerFechaVentaYaCerrada(bd, NumVentaTemporal, numFacReal, NumBaseCierre)

        Else
            'NO ES UNA VENTA YA CERRADA, ES UNA VENTA QUE ABRIMOS 
            'El dia va por cuenta del parametro elegido al Cerrar Caja: (se lo pasamos).
            If fechaCaja.Date <> Date.Now.Date Then
                fechaVenta = fechaCaja
            Else
                fechaVenta = AsignarDiaVenta(bd, identificador)
            End If
        End If

        Dim drf As DataTableReader
        ' Everything below depends on this temporary sale row; when it is missing, no header is
        ' inserted and the reader is only closed.
        drf = bd.ConsultaBD_DataTableReader(StringTable.GetText(62494) & NumVentaTemporal)

        If drf.Read Then

            Dim Denominacionsocial As String = IIf(IsDBNull(drf(StringTable.GetText(62597))), "", drf(StringTable.GetText(62597)))
            Dim TotalFactura As Double = drf(StringTable.GetText(862))


            ' The discount is taken from the full total and added to the stored base: a total of
            ' 100, a 10% discount and a stored base of 90 give a Base_Grabado of 100.
            Dim importeDescuento As Double = TotalFactura * (porcentajeDescuento / 100)
            Dim Base_Grabado As Double = Math.Round(importeDescuento + IIf(IsDBNull(drf(StringTable.GetText(713))), 0, drf(StringTable.GetText(713))), 3)
            Dim importeRecargoRedondeado As Double = Math.Round(importeRecargo, 3)
            Dim recargoCarta As Double = IIf(IsDBNull(drf(StringTable.GetText(1208))), 0, drf(StringTable.GetText(1208)))
            Dim DescuentosRecargos As Double = recargoCarta * (porcentajeDescuento / 100)
            Dim recargospropios As Double = recargoCarta * (porcentajeRecargo / 100)
            If CashDeskHelpers.MostrarPreciosConIVA Then

                ' With tax-inclusive prices the surcharge is adjusted directly: 20 with a 10%
                ' discount and a 5% surcharge becomes 20 - 2 + 1 = 19. Otherwise it is rebuilt
                ' line by line from the detail rows.
                recargoCarta = Math.Round(recargoCarta - DescuentosRecargos + recargospropios, 4)

            Else

                Dim RecargoCartaReal As Double = CalcularImpuestosDetalle(NumVentaTemporal, porcentajeRecargo, porcentajeDescuento)
                recargoCarta = RecargoCartaReal
            End If

            ' Each value is followed by the same StringTable separator text.
            cadsql = StringTable.GetText(81796) & numFacReal & StringTable.GetText(4143)
            cadsql = cadsql & StringTable.GetText(81811) & drf(StringTable.GetText(81824)) & StringTable.GetText(4143)
            cadsql = cadsql & StringTable.GetText(81835) & drf(StringTable.GetText(75403)) & StringTable.GetText(4143)
            cadsql = cadsql & StringTable.GetText(43757) & IIf(IsDBNull(drf(StringTable.GetText(25321))), 0, drf(StringTable.GetText(25321))) & StringTable.GetText(4143)
            cadsql = cadsql & StringTable.GetText(77494) & IIf(IsDBNull(drf(StringTable.GetText(81852))), 0, drf(StringTable.GetText(81852))) & StringTable.GetText(4143)
            cadsql = cadsql & StringTable.GetText(81873) & drf(StringTable.GetText(25653)) & StringTable.GetText(4143)
            cadsql = cadsql & StringTable.GetText(43877) & IIf(IsDBNull(drf(StringTable.GetText(81892))), 0, drf(StringTable.GetText(81892))) & StringTable.GetText(4143)
            cadsql = cadsql & StringTable.GetText(81913) & TotalFactura & StringTable.GetText(4143)
            cadsql = cadsql & StringTable.GetText(4252) & Base_Grabado & StringTable.GetText(4143)
            ' When IsRegistered is set, the time here and the date below are taken from the
            ' temporary sale row. Otherwise the current time and the chosen fechaVenta are used,
            ' and this is the only place fechaVenta is written.
            cadsql = cadsql & StringTable.GetText(43714) & IIf(CashDeskHelpers.IsRegistered, drf(StringTable.GetText(25738)), DateTime.Now.ToShortTimeString()) & StringTable.GetText(4143)
            cadsql = cadsql & StringTable.GetText(43844) & drf(StringTable.GetText(81926)) & StringTable.GetText(4143)
            cadsql = cadsql & StringTable.GetText(60052) & FormaPago & StringTable.GetText(4143)
            cadsql = cadsql & StringTable.GetText(81966) & drf(StringTable.GetText(25738)) & StringTable.GetText(4143)
            cadsql = cadsql & StringTable.GetText(66333) & recargoCarta & StringTable.GetText(4143)
            cadsql = cadsql & StringTable.GetText(117995) & importeBonoDenda & StringTable.GetText(4143)
            cadsql = cadsql & StringTable.GetText(4201) & importeRecargoRedondeado & StringTable.GetText(4143)
            ' As in the refund header, these two flags keep only -1 and write anything else as 0.
            cadsql = cadsql & StringTable.GetText(81991) & IIf(drf(StringTable.GetText(82026)) = -1, -1, 0) & StringTable.GetText(4143)
            cadsql = cadsql & StringTable.GetText(82059) & IIf(CashDeskHelpers.IsRegistered, drf(StringTable.GetText(81824)), fechaVenta.ToShortDateString()) & StringTable.GetText(4143)
            cadsql = cadsql & StringTable.GetText(82082) & drf(StringTable.GetText(29514)) & StringTable.GetText(4143)
            cadsql = cadsql & StringTable.GetText(82101) & IIf(drf(StringTable.GetText(82116)) = -1, -1, 0) & StringTable.GetText(4143)
            cadsql = cadsql & StringTable.GetText(82129) & drf(StringTable.GetText(82152)) & StringTable.GetText(4143)
            cadsql &= StringTable.GetText(4417)
            cadsql = cadsql & StringTable.GetText(118030) & Denominacionsocial & StringTable.GetText(4143)
            ' A card payment splits the total: a total of 50 with 20 by card writes 20 and 30.
            ' Without a card payment, both amounts are 0.
            If pagaTarjeta > 0 Then
                cadsql = cadsql & StringTable.GetText(82173) & pagaTarjeta & StringTable.GetText(4143)
                cadsql = cadsql & StringTable.GetText(82190) & (TotalFactura - pagaTarjeta) & StringTable.GetText(4143)
            Else
                cadsql = cadsql & StringTable.GetText(82173) & 0 & StringTable.GetText(4143)
                cadsql = cadsql & StringTable.GetText(82190) & 0 & StringTable.GetText(4143)
            End If

            ' esBoleta chooses only the insert target; the field list is the same for both.
            If esBoleta = False Then
                bd.Insert_BD_Local(StringTable.GetText(82226), cadsql, _tienda, _migracion, "")
            Else
                bd.Insert_BD_Local(StringTable.GetText(82259), cadsql, _tienda, _migracion, "") 'BOLETAS
            End If

            ' Registered installations also log an incidence for the new document, with kind and
            ' description texts chosen by esBoleta.
            If CashDeskHelpers.IsRegistered = True Then
                If esBoleta = False Then
                    bd.GuardarIncidenciaModificacionEliminacion(StringTable.GetText(82226), numFacReal, CashDeskHelpers.IdUsuarioActivo, drf(StringTable.GetText(862)), StringTable.GetText(118055), drf(StringTable.GetText(81926)), drf(StringTable.GetText(25653)))
                Else
                    bd.GuardarIncidenciaModificacionEliminacion(StringTable.GetText(3260), numFacReal, CashDeskHelpers.IdUsuarioActivo, drf(StringTable.GetText(862)), StringTable.GetText(28704), drf(StringTable.GetText(81926)), drf(StringTable.GetText(25653)))
                End If
            End If

        End If
        ' The reader is closed whether or not a row was found.
        drf.Close()


    End Sub
    ''' <summary>
    ''' Sums the tax part of the surcharge over the detail rows of numfac and rounds it to 4
    ''' decimals. Each line's base is reduced by the discount, and the surcharge is taken on that
    ''' reduced base. The tax is then extracted from the amount (prices with tax) or added on top of
    ''' it (prices without tax). A base of 100 with a 10% discount, a 10% surcharge and 10% tax
    ''' gives 99, so the result is 9 with tax-inclusive prices and 9.9 without.
    ''' </summary>
    Private Function CalcularImpuestosDetalle(numfac As Long, recargoHosteleraporcentual As Double, DescuentoHostelera As Double) As Double
        Dim RecargoReal As Double = 0

        Dim cad As String = StringTable.GetText(118062) & numfac & StringTable.GetText(118314)
        Dim dt As DataTableReader = CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(cad)
        While dt.Read
            'Para cada cargo porcentual
            Dim baseTmp As Double = dt(StringTable.GetText(25233))
            Dim descuentoapl As Double = baseTmp * (DescuentoHostelera / 100)
            Dim cargoApl As Double = (baseTmp - descuentoapl) * (recargoHosteleraporcentual / 100)

            If CashDeskHelpers.MostrarPreciosConIVA Then
                'hay que pasar la venta con cargo a base imponible para despues sacar el recargo
                Dim VentaconCargo As Double = baseTmp - descuentoapl + cargoApl
                ' Dividing by 1 + rate/100 strips the tax, so the difference is the tax contained
                ' in the amount.
                Dim BaseImponible As Double = VentaconCargo / (1 + (dt(StringTable.GetText(115566)) / 100))
                Dim elrecargo = VentaconCargo - BaseImponible
                RecargoReal += elrecargo
            Else
                'si estan los precios sin iva, la base imponible es la natural y el recargo es el valor sin iva
                Dim elrecargo As Double = (baseTmp - descuentoapl + cargoApl) * (dt(StringTable.GetText(115566)) / 100)
                RecargoReal += elrecargo
            End If

        End While
        dt.Close()

        Return Math.Round(RecargoReal, 4)

    End Function

    Public Sub RestaurarIndices(bd As UtilidadesNet.ConexionNet, numVenta As Long)
        Dim i As Integer = 1
        Dim dr3 As DataTableReader = bd.ConsultaBD_DataTableReader(StringTable.GetText(66373) & numVenta & StringTable.GetText(62731))
        Do While dr3.Read
            Dim IdGrupoTemp As Integer = 0
            If dr3(StringTable.GetText(1100)) = True Then
                IdGrupoTemp = dr3(StringTable.GetText(26477))
                Dim reg As Integer = bd.Update_BD_Local(StringTable.GetText(66484), StringTable.GetText(118359) & i & StringTable.GetText(4143), "", False,
                                                        StringTable.GetText(66525) & numVenta & StringTable.GetText(118382) & IdGrupoTemp, False, "", "", "", -1L)
            End If
            Dim reg1 As Integer = bd.Update_BD_Local(StringTable.GetText(66484), StringTable.GetText(4402) & i & StringTable.GetText(4143), "", False,
                                                     StringTable.GetText(66525) & numVenta & StringTable.GetText(63099) & dr3(StringTable.GetText(171)), False, "", "", "", -1L)
            ' i grows for every row read, flagged or not, so the numbers stay consecutive.
            i += 1
        Loop
        dr3.Close()
    End Sub
    Public Sub ModificarFilaVenta(bd As UtilidadesNet.ConexionNet, numventa As Long, filaGrid As DataGridViewRow, listaEmpleadosVenta As List(Of Object), cajaTotal As TextBox)
        ' The row is saved before the totals are recomputed, so the totals include the edited
        ' values.
        GrabarDetalleFacturaTemp(bd, filaGrid, False)
        ModificarTotalesCabeceraFactura(bd, numventa, cajaTotal)
    End Sub
    Public Sub EliminarFilaVenta(bd As UtilidadesNet.ConexionNet, numVenta As Long, filaGrid As DataGridViewRow, cajatotal As TextBox)
        ' The line is annulled before it is deleted, and the totals are recomputed last so they no
        ' longer count it.
        AnularDetalle_Factura_Temp(bd, numVenta, filaGrid)
        BorrarDetalle_Factura_Temp(bd, numVenta, filaGrid)
        ModificarTotalesCabeceraFactura(bd, numVenta, cajatotal)
    End Sub


    Public Sub EliminarMenu(bd As UtilidadesNet.ConexionNet, numVenta As Long, filaGrid As DataGridViewRow, cajatotal As TextBox)
        AnularDetalle_Factura_Temp(bd, numVenta, filaGrid)
        ' A menu is removed through three of the row's cell values instead of through the row
        ' alone.
        BorrarDetalle_Factura_Temp_Menu(bd, numVenta, filaGrid.Cells(StringTable.GetText(576)).Value, filaGrid.Cells(StringTable.GetText(1440)).Value, filaGrid.Cells(StringTable.GetText(1554)).Value)

        ModificarTotalesCabeceraFactura(bd, numVenta, cajatotal)
    End Sub
    ''' <summary>
    ''' Returns True as soon as the query for numFac yields any row; the row's contents are not
    ''' read.
    ''' </summary>
    Public Function VentaconDeudaXNumFactura(bd As ConexionNet, numFac As Long) As Boolean
        VentaconDeudaXNumFactura = False
        Dim dr As DataTableReader
        dr = bd.ConsultaBD_DataTableReader(StringTable.GetText(118419) & numFac & StringTable.GetText(107807))
        If dr.Read = True Then
            VentaconDeudaXNumFactura = True

        End If
        dr.Close()


    End Function

End Class
