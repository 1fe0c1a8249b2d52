' Copies every line of an original sale into the sale detail table as credit-note lines, with
' quantity and price sign-flipped, and puts each article's sold quantity back into stock.
' GrabarDetalle_Abono drives the flow: it reads one consecutive number first, then for each source
' row builds and runs one INSERT string from VariablesGlobales templates plus one stock UPDATE,
' and only after the loop calls the ficha and promotion helpers. Three invoice numbers pass
' through it and are not interchangeable: numAbono, NumFactura and numFacturaReal. Every write
' goes through Update_BD_Local.
Imports Utilidades

Namespace Caja_Textil
Partial Public Class Venta
    ''' <summary>
    ''' numAbono feeds the consecutive lookup and the original-invoice placeholder. NumFactura
    ''' selects the source lines and is passed to Actualizar_Respons_Desc_Fichas_Vendidas.
    ''' numFacturaReal is written as the detail invoice number, filters the boleta stock update and
    ''' is the key for the promotion update. esBoleta chooses between invent_boletas and invent for
    ''' the stock return and is also passed to the consecutive lookup.
    ''' </summary>
    Sub GrabarDetalle_Abono(ByVal bd As ConexionBD, ByVal numAbono As Int64, ByVal NumFactura As Int64, ByVal numFacturaReal As Int64, ByVal esBoleta As Boolean)
        '--------------------------------------------------------
        '   BUSCAR LOS ARTICULOS QUE DEBBEN ESTAR ASOCIADOS A UNA VENTA
        '   (Se basa en el concepto de CAJA o TERMINAL)
        '   COMO ES UN ABONO EL PRECIO DEL PRODUCTO SE CONSIDERAR EN CERO ($)
        '---------------------------------------------------------
        '   CABECERA OBJETIVO: Caja_vta_det
        '   Tabla ORIGEN: Caja_Abonos 
        '---------------------------------------------------------
        Dim nroMaxConsecutivoAODeta As Int64
        Dim sql As String
        ' Only used in the non-boleta branch, where it is opened and closed once per source row.
        Dim tr As DataTableReader
        ' Stays open for the whole loop while inserts and updates run through the same bd object.
        Dim dr As DataTableReader
        '-------------------
        '   BUSCAR EL CONSECUTIVO DE DETALLE EXISTENTE PARA EL ABONO
        '--------------------
        nroMaxConsecutivoAODeta = F2117_NumMAXConsecutivo_VtaDeta_UnAbono(bd, numAbono, esBoleta)
        '-------------------
        '   * RECORRER EL DETALLE DEL ABONO
        '-------------------
        sql = VariablesGlobales.sqlAbono_ConsultaDetalle_de_UnAbono & NumFactura 'busca todos los articulos vendidos en la factura orignal
        ' One row per article line of the original invoice. With no rows the loop is skipped:
        ' nothing is inserted and no stock changes, but the ficha and promotion steps below still
        ' run.
        dr = bd.ConsultaBD_DataTableReader(sql)
        While dr.Read
            ' The origin table name in the header template is replaced by the boletas table name
            ' whatever esBoleta is.
            sql = VariablesGlobales.sqlVtaDeta_InsertConEncabezado_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_nombreTablaOrigen, VariablesGlobales.sqlVtaDeta_nombreTablaOrigen_Boletas)
            ' Each following line appends a copy of the values template with one placeholder
            ' substituted, taking the value either from the current source row or from a fixed
            ' value.
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorNumFacturaDetalle, numFacturaReal)
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorNumFacturaOriginal, numAbono)
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorNumItem, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_NumItem))
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorCodBarraScaneado, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_CodBarrasScaneado))
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorReferencia, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_Referencia))
            ' The sold quantity goes into the valorDescripcion placeholder negated. Sold 3 is
            ' written as -3, so the original and credit lines sum to 0.
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorDescripcion, -dr.Item(VariablesGlobales.sqlBDLocal_nombreCampo_CantVendida))
            ' The sale price is negated too: 19900 becomes -19900.
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorPrecio, -dr.Item(VariablesGlobales.sqlBDLocal_nombreCampo_PrecioVenta))
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorDescuentoLinea, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_DescuentoLinea))
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorLinea, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_Linea))
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorColor, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_Color))
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorTalla, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_Talla))
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorCantidad, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_Cantidad))
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorUnidMedida, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_UnidadDeMedida))
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorImpoconsumo, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_Impoconsumo))
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorPorcImpoconsumo, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_PorcImpoconsumo))
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorCosto, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_Costo))
            ' For nullable columns, DBNull is written as the sqlVtaDeta_valorNulo text instead of
            ' the cell value. IIf evaluates both branches, but both only read the row. The same
            ' pattern is used at 266, 275 to 277 and 288.
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorPrecioMayorNeto, IIf(IsDBNull(dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_PrecioMayorNeto)), VariablesGlobales.sqlVtaDeta_valorNulo, (dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_PrecioMayorNeto))))
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorPrecioSegundoNeto, IIf(IsDBNull(dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_PrecioSegundoNeto)), VariablesGlobales.sqlVtaDeta_valorNulo, (dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_PrecioSegundoNeto))))
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorGeneroArticulo, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_GeneroArticulo))
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorLocal, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_Local))
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorTipoEstadoDetalle, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_TipoEstadoDetalle))
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorAplicaoANULLcambio, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_AplicaANULLcambio))
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorGrupoArticulo, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_GrupoArticulo))
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorDescuentoLineaSobrePrecioNeto, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_DescuentoLineaSobrePrecioNeto))
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorPrecioNetoEnFactura, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_PrecioNetoEnFactura))
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorPrecioBrutoEnFactura, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_PrecioBrutoEnFactura))
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorcostoConImpoconsumo, IIf(IsDBNull(dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_CostoConIpoconsumo)), VariablesGlobales.sqlVtaDeta_valorNulo, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_CostoConIpoconsumo)))
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorPrecioMayorNetoCONdescuentoLinea, IIf(IsDBNull(dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_PrecioNetoMayorConDescuentoLinea)), VariablesGlobales.sqlVtaDeta_valorNulo, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_PrecioNetoMayorConDescuentoLinea)))
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorPrecioSegundoNetoCONdescuentoLinea, IIf(IsDBNull(dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_PrecioNetoSegundoConDescuentoLinea)), VariablesGlobales.sqlVtaDeta_valorNulo, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_PrecioNetoSegundoConDescuentoLinea)))
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorPorcDesctoLinea, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_PrecDesctoLinea))
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorMgen, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_Mgen))
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorMmar, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_Mmar))
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorMmod, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_Mmod))
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorUnidadDeNeg, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_UnidadDeNegocio))
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorAnio, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_Anio))
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorTemporada, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_Temporada))
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorConsecutivoItemPedido, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_ConsecutivoItemPedido))
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorNumPedido, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_NumPedido))
            '-------------------------- Aqui se meten los costos de cada producto en el Orden de Entrada ---------------------------------
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorCostoOrdenEntrada, IIf(IsDBNull(dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_CostoOrdenEntrada)), VariablesGlobales.sqlVtaDeta_valorNulo, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_CostoOrdenEntrada)))
            ' The maximum authorized discount is not copied from the source row; it is always the
            ' null value.
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorPorcDcttoMaximoAutorizado, VariablesGlobales.sqlVtaDeta_valorNulo)

            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorPrecioVentaQuedaFijo, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_PrecioVentaQuedaFijo))

            '-------------------- BONOS PALAN2 -----> INICIO
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorPrecNetoMayor_SIN_Bono, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_PrecioNetoMayor_SIN_Bono))
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorPrecNetoSegundo_SIN_Bono, dr.Item(VariablesGlobales.sqlVtaDeta_nombreCampo_PrecioNetoSegundo_SIN_Bono))
            ' The copied lines carry no bonus: the flag is always the NO value and both bonus
            ' percentages below are 0, while the prices without bonus above are copied.
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorHuboBono, VariablesGlobales.sqlVtaDeta_valorHuboBono_NO)
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorPorcBonoMayor, 0)
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorPorcBonoSegundo, 0)
            '-------------------- BONOS PALAN2 -----> FIN


            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorReferProve, dr.Item("referProve"))
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValues_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorDescrProve, dr.Item("descripProve"))

            'Ultima insercion.
            sql = sql & VariablesGlobales.sqlVtaDeta_insertValuesFin_SinCliSinF.Replace(VariablesGlobales.sqlVtaDeta_valorConsecutivo, nroMaxConsecutivoAODeta)
            ' Update_BD_Local hands the statement to GrabacionBD; the Windows version and test
            ' flag do not change what is written.
            bd.Update_BD_Local(sql, frmMenuAdmin.Version_de_Windows, frmMenuAdmin.ConTest)

            '========================= devuelve las cantidades al stock. 
            If esBoleta Then
                ' Adds the sold quantity back, e.g. stock 10 with 2 sold becomes 12. Only rows
                ' with Numfac equal to numFacturaReal, flag 'S' and tipoBD 'L' change. If none
                ' match, the UPDATE simply affects no rows.
                sql = "update invent_boletas set Stock=Stock+" &
                    dr.Item(VariablesGlobales.sqlBDLocal_nombreCampo_CantVendida) &
                    " where Numfac=" & numFacturaReal & " and Codart='" &
                    dr.Item(VariablesGlobales.sqlBDLocal_nombreCampo_CodigoArticulo) &
                    "' and flag='S' and tipoBD='L' "

                bd.Update_BD_Local(sql, frmMenuAdmin.Version_de_Windows, frmMenuAdmin.ConTest)

            Else
                ' The article code is read twice: once to build the invdet query through
                ' F2326_Invdet_SQLSELECT and once as the second argument of the query call.
                tr = bd.ConsultaBD_DataTableReader(F2326_Invdet_SQLSELECT(bd, numFacturaReal, CStr(dr.Item(VariablesGlobales.sqlBDLocal_nombreCampo_CodigoArticulo))), CStr(dr.Item(VariablesGlobales.sqlBDLocal_nombreCampo_CodigoArticulo)))
                ' Stock is returned only when that lookup yields at least one row.
                If tr.Read Then
                    ' Unlike the boleta branch, the filter is by article code only, not by
                    ' invoice. Every invent row for that code with flag 'S' and tipoBD 'L' gains
                    ' the quantity.
                    sql = "   update invent set Stock=Stock+" & dr.Item(VariablesGlobales.sqlBDLocal_nombreCampo_CantVendida)
                    sql = sql & " where Codart='" & dr.Item(VariablesGlobales.sqlBDLocal_nombreCampo_CodigoArticulo) & "' and flag='S' and tipoBD='L' "
                    bd.Update_BD_Local(sql, frmMenuAdmin.Version_de_Windows, frmMenuAdmin.ConTest)
                End If

                ' Closed on every pass whether or not a row was read, so the next source row can
                ' open a new reader.
                tr.Close()
            End If

        End While
        ' Closed only when the loop ends normally.
        dr.Close()

        '------------ SE DEBE BUSCAR EN orden_entrada_vtas, verificar que en vta_cabeza_cerrar=NULL
        '------------------------ SI ES ASI ENTONCES EL AMOUNT DE TOTAL EN orden_entrada_vtas se actualiza con el nuevo valor.
        '--------------------------- FECHA Y REGLA NO SE TOCAN. QUEDAN IGUALES.
        Actualizar_Respons_Desc_Fichas_Vendidas(bd, NumFactura)

        ' Errors from the promotion steps are caught and only shown, so the inserted lines and
        ' stock changes already written stay in place. Errors raised earlier in the method reach
        ' the caller.
        Try
            '-------------------- inicio promocion
            Dim estPromo As Boolean
            ' The promotion update is keyed by numFacturaReal, the same number written as the
            ' detail invoice. It runs before GabUltimoNumeroTrxPromo.
            estPromo = actualizarPromocion(bd, numFacturaReal)

            '-------------------- fin promocion
            GabUltimoNumeroTrxPromo(bd)
        Catch ex As Exception
            ' The message box blocks until it is closed; the method then returns normally.
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
End Namespace
