' Applies promotion discounts to lines of the sale grid and checks whether a product has a
' promotion in force. Both apply routines find promotions through the product code in column 35 of
' a grid row and the current sale number. They write a discount amount into column 20, recompute
' the tax into column 29 from column 28 less that discount, and hand the row to ModificarFilaVenta
' together with the total box. They also reveal the discount column and tint its cells. tiene2x1
' only reads the database and leaves the grid untouched.
Imports UtilidadesNet
Imports App

'------------------------------------------
'PartialVenta
'------------------------------------------
Partial Public Class Venta

#Region "Promociones"
    ''' <summary>
    ''' Gives a free-unit discount on the grid row for every matching promotion detail row whose
    ''' product quantity is even, and then marks that detail row with porc_descuento 100.
    ''' </summary>
    Sub AplicoPromocion2x1(ByVal bd As ConexionNet, ByVal ListaEmpleadosVenta As List(Of Object),
                           ByVal grid_detalles As DataGridView, ByVal cajaTotal As TextBox, ByVal filaGrid As DataGridViewRow)

        Dim intCodProducto As Long
        ' A DBNull product code becomes -1, so the query can still be built.
        intCodProducto = IIf(IsDBNull(filaGrid.Cells(35).Value) = True, -1, filaGrid.Cells(35).Value)

        Dim consulta As String = "select * " _
                              & "From Promociones " _
                              & "INNER JOIN Promociones_Detalle ON Promociones_Detalle.cod_promo = Promociones.codigo " _
                              & "WHERE Promociones.activo = 'true' " _
                              & "and Promociones.tipo_promo = " & CashDeskHelpers.CurrentSaleNumber _
                              & "and Promociones_Detalle.cod_prod = " & intCodProducto & ""

        ' Each row read here is one promotion detail row for this product, so several matching
        ' promotions each overwrite the same discount cells in turn.
        Dim dataReader As DataTableReader = bd.ConsultaBD_DataTableReader(consulta)

        While dataReader.Read() = True
            ' Es la cantidad del producto a aplicar el 2x1
            'Porque esta promoción funciona con compras de a a 2 productos, no arriba.
            If dataReader.Item("cant_prod") Mod 2 = 0 Then

                Dim importe As Double = 0
                ' Fixed at 100, so the discount equals the full price of cant units.
                Dim porcentaje As Double = 100
                Dim cant As Integer = dataReader.Item("cant_prod") / 2

                Dim ventaConsultaUpdate As String

                ' A row with zero or negative price gets no discount, but the detail row is still
                ' updated at the end of the loop body.
                If (filaGrid.Cells(17).Value > 0) Then

                    importe = filaGrid.Cells(17).Value * cant * (porcentaje / 100)

                    'Agregar El importe en la fila del articulo
                    filaGrid.Cells(20).Value = importe
                    ' This must come after column 20 is written, because the taxable base is
                    ' column 28 minus the new discount.
                    Dim ValorImpuesto As Double = ObtenerValorImpuesto(CashDeskHelpers.Impuesto, (filaGrid.Cells(28).Value - filaGrid.Cells(20).Value), filaGrid.Cells(46).Value)
                    filaGrid.Cells(29).Value = ValorImpuesto

                    '***************** modificar la fila de venta
                    ModificarFilaVenta(bd, CashDeskHelpers.CurrentSaleNumber, filaGrid, ListaEmpleadosVenta, cajaTotal)

                    'ver columna descuento
                    grid_detalles.Columns(20).Visible = True
                    filaGrid.Cells(20).Style.BackColor = Color.IndianRed
                    ' The style is copied from the grid's first row, so the grid needs at least
                    ' one row at this point.
                    filaGrid.Cells(20).Style.ForeColor = grid_detalles.Rows(0).DefaultCellStyle.ForeColor
                    filaGrid.Cells(20).Style.SelectionForeColor = grid_detalles.Rows(0).DefaultCellStyle.ForeColor

                End If

                ventaConsultaUpdate = ""
                ventaConsultaUpdate = "porc_descuento = 100"
                ' Only the detail row for this product and this promotion code is changed.
                bd.Update_BD_Local("Promociones_Detalle", ventaConsultaUpdate, "", False, "cod_prod = " & intCodProducto & " and cod_promo = " & dataReader.Item("cod_promo"), False, "", "", "", -1L)

            End If

        End While

        ' The reader is closed only after the loop ends.
        dataReader.Close()

    End Sub

    ''' <summary>
    ''' Returns True when any promotion whose date range includes today lists the given product
    ''' code. The activo flag and tipo_promo are not checked.
    ''' </summary>
    Function tiene2x1(ByVal bd As ConexionNet, ByVal codigo As String) As Boolean
        Dim formatoFecha As String = "yyyy/MM/dd"
        Dim tiene As Boolean = False

        ' Access providers (ACE and Jet) read #...# date literals in month/day/year order, so the
        ' format is switched for them.
        If LCase(bd._conexion.ConnectionString).Contains("microsoft.ace.oledb.12.0") Or LCase(bd._conexion.ConnectionString).Contains("microsoft jet oledb 4.0") Then
            formatoFecha = "MM/dd/yyyy"
        End If

        ' A non-numeric code returns False before any query runs, because the code is put into the
        ' SQL unquoted.
        If Not IsNumeric(codigo) Then
            Return tiene
        End If

        Dim dataReader As DataTableReader
        ' Both date bounds are inclusive, so a promotion that starts or ends today counts.
        Dim consulta As String = "SELECT Promociones.*, Promociones_Detalle.* " _
                              & "FROM Promociones INNER JOIN Promociones_Detalle ON Promociones.codigo = Promociones_Detalle.cod_promo " _
                              & "WHERE (((Promociones.fecha_desde_prom)<=#" & Format(DateTime.Now, formatoFecha) & "# And (Promociones.fecha_hasta_prom)>=#" & Format(DateTime.Now, formatoFecha) & "#) " _
                              & "AND ((Promociones_Detalle.cod_prod)=" & codigo & ") ) order by codigo DESC"

        dataReader = bd.ConsultaBD_DataTableReader(consulta)
        ' A single row is enough to answer True.
        If dataReader.Read() = True Then
            tiene = True
        End If
        dataReader.Close()

        Return tiene

    End Function

    ''' <summary>
    ''' Applies a percentage discount to a row when the product has a matching active promotion. The
    ''' percentage comes from porcentajeDesc, not from the promotion rows.
    ''' </summary>
    Sub AplicoPromocionProdxImporte(ByVal bd As ConexionNet, ByVal ListaEmpleadosVenta As List(Of Object),
                                    ByVal grid_detalles As DataGridView, ByVal cajaTotal As TextBox, ByVal filaGrid As DataGridViewRow, ByVal porcentajeDesc As Double)

        Dim aplicoProm As Boolean = False
        Dim intCodProducto As Long
        intCodProducto = IIf(IsDBNull(filaGrid.Cells(35).Value) = True, -1, filaGrid.Cells(35).Value)

        Dim consulta As String = "select * " _
                              & "From Promociones " _
                              & "INNER JOIN Promociones_Detalle ON Promociones_Detalle.cod_promo = Promociones.codigo " _
                              & "WHERE Promociones.activo = 'true' " _
                              & "and Promociones.tipo_promo = " & CashDeskHelpers.CurrentSaleNumber _
                              & "and Promociones_Detalle.cod_prod = " & intCodProducto & ""

        Dim dataReader As DataTableReader = bd.ConsultaBD_DataTableReader(consulta)
        ' Only the existence of a matching row matters here, so the reader is closed right after
        ' the first Read.
        If dataReader.Read = True Then
            aplicoProm = True
        End If

        dataReader.Close()

        If aplicoProm = True Then
            ' When column 61 is True, nothing is discounted and only the message below is shown.
            If filaGrid.Cells(61).Value = False Then 'Discriminar
                Dim porcDesc As Double
                Dim importe As Double

                porcDesc = porcentajeDesc
                importe = 0

                ' When column 58 is True, the discount is also spread to every grid row whose
                ' column 59 equals this row's column 30.
                If filaGrid.Cells(58).Value = True Then 'Desc al total
                    'tengo que bajar el total y ver el de cada producto como es el porcentaje
                    For Each fila As DataGridViewRow In grid_detalles.Rows
                        If fila.Cells(59).Value = filaGrid.Cells(30).Value Then
                            If fila.Cells(17).Value > 0 Then
                                ' Example: a price of 200, a quantity of 3 in column 13 and
                                ' porcDesc 10 give a discount of 200 * 3 * 0.10 = 60.
                                importe = fila.Cells(17).Value * fila.Cells(13).Value * (porcDesc / 100)
                                'Agregar El importe en la fila del articulo
                                fila.Cells(20).Value = importe
                                Dim ValorImpuesto As Double = ObtenerValorImpuesto(CashDeskHelpers.Impuesto, (fila.Cells(28).Value - fila.Cells(20).Value), fila.Cells(46).Value)
                                fila.Cells(29).Value = ValorImpuesto
                                '***************** modificar la fila de venta
                                ModificarFilaVenta(bd, CashDeskHelpers.CurrentSaleNumber, fila, ListaEmpleadosVenta, cajaTotal)
                                'ver columna descuento
                                grid_detalles.Columns(20).Visible = True
                                fila.Cells(20).Style.BackColor = Color.IndianRed
                                fila.Cells(20).Style.ForeColor = grid_detalles.Rows(0).DefaultCellStyle.ForeColor
                                fila.Cells(20).Style.SelectionForeColor = grid_detalles.Rows(0).DefaultCellStyle.ForeColor
                            End If
                        End If
                    Next
                    ' After the linked rows, the same discount is applied to the triggering row
                    ' itself.
                    If filaGrid.Cells(17).Value > 0 Then
                        importe = filaGrid.Cells(17).Value * filaGrid.Cells(13).Value * (porcDesc / 100)
                        'Agregar El importe en la fila del articulo
                        filaGrid.Cells(20).Value = importe
                        Dim ValorImpuesto As Double = ObtenerValorImpuesto(CashDeskHelpers.Impuesto, (filaGrid.Cells(28).Value - filaGrid.Cells(20).Value), filaGrid.Cells(46).Value)
                        filaGrid.Cells(29).Value = ValorImpuesto
                        '***************** modificar la fila de venta
                        ModificarFilaVenta(bd, CashDeskHelpers.CurrentSaleNumber, filaGrid, ListaEmpleadosVenta, cajaTotal)
                        'ver columna descuento
                        grid_detalles.Columns(20).Visible = True
                        filaGrid.Cells(20).Style.BackColor = Color.IndianRed
                        filaGrid.Cells(20).Style.ForeColor = grid_detalles.Rows(0).DefaultCellStyle.ForeColor
                        filaGrid.Cells(20).Style.SelectionForeColor = grid_detalles.Rows(0).DefaultCellStyle.ForeColor
                    End If

                Else
                    ' Without the column 58 flag, only the triggering row is discounted.
                    If filaGrid.Cells(17).Value > 0 Then
                        importe = filaGrid.Cells(17).Value * filaGrid.Cells(13).Value * (porcDesc / 100)
                        'Agregar El importe en la fila del articulo
                        filaGrid.Cells(20).Value = importe
                        Dim ValorImpuesto As Double = ObtenerValorImpuesto(CashDeskHelpers.Impuesto, (filaGrid.Cells(28).Value - filaGrid.Cells(20).Value), filaGrid.Cells(46).Value)
                        filaGrid.Cells(29).Value = ValorImpuesto
                        '***************** modificar la fila de venta
                        ModificarFilaVenta(bd, CashDeskHelpers.CurrentSaleNumber, filaGrid, ListaEmpleadosVenta, cajaTotal)
                        'ver columna descuento
                        grid_detalles.Columns(20).Visible = True
                        filaGrid.Cells(20).Style.BackColor = Color.IndianRed
                        filaGrid.Cells(20).Style.ForeColor = grid_detalles.Rows(0).DefaultCellStyle.ForeColor
                        filaGrid.Cells(20).Style.SelectionForeColor = grid_detalles.Rows(0).DefaultCellStyle.ForeColor
                    End If
                End If
            Else
                ' The message only informs the user. Its result is not used, and the row keeps its
                ' values.
                Dim result As MsgBoxResult = MsgBox("El producto tiene promoción que se discrimina, no puede aplicar la promoción del cliente.")
            End If
        End If
    End Sub

#End Region

End Class
