' Reads and changes the current sale, both in the detail grid on screen and in the sale tables
' reached through ConexionNet. The grid helpers scan rows by cell values to count portions or find
' a matching line, and return 0 or -1 when nothing matches. NuevaVenta creates the header row and
' keeps its number in CurrentSaleNumber, which AumentarTotalesCabeceraFactura then uses to add
' amounts to that header. Other methods look up a product by barcode, the latest modification of a
' sale and an employee's shared commission, and add a shared-commission row only once per sale,
' employee, item and type.
Imports UtilidadesNet
Imports App.CashDeskHelpers
Partial Public Class Venta
    ''' <summary>
    ''' Sums Cantidad over rows flagged Solo_Comandera whose CodCarta and NumFilaAgrupada equal
    ''' codigoMenu and orden; for example, matching rows with quantities 2 and 1 give 3, and no
    ''' match gives 0.
    ''' </summary>
    Public Function ObtenerCantidadPlatosFast(ByVal grid As DataGridView, ByVal codigoMenu As String, ByVal orden As Integer) As Integer
        Dim canti As Integer = 0
        Dim i As Integer
        For i = 0 To grid.Rows.Count - 1
            If grid.Rows(i).Cells(Cabecera.Solo_Comandera).Value = True And grid.Rows(i).Cells(Cabecera.CodCarta).Value = codigoMenu And grid.Rows(i).Cells(Cabecera.NumFilaAgrupada).Value = orden Then
                canti += grid.Rows(i).Cells(Cabecera.Cantidad).Value
            End If
        Next
        Return canti
    End Function

#Region "Añadir_Producto_Familia"
    ''' <summary>
    ''' Linear scan that stops at the first row whose Tipo, Codigo, precioCoste and CodCarta cells
    ''' equal objItem.Code, precio, porcentajeIva and codigo, in that pairing; returns that row's
    ''' index, or -1 when no row matches.
    ''' </summary>
    Private Function FindRowIndexByItem(ByVal objItem As ReadingRecord, ByVal codigo As Int64, ByVal grid As DataGridView, ByVal precio As Double, ByVal porcentajeIva As Double) As Integer
        Dim resultado = -1
        Dim count As Integer = 0
        Dim encontrado As Boolean = False
        While encontrado = False And count < grid.Rows.Count
            If grid.Rows(count).Cells(Cabecera.Tipo).Value = objItem.Code And grid.Rows(count).Cells(Cabecera.Codigo).Value = precio And grid.Rows(count).Cells(Cabecera.precioCoste).Value = porcentajeIva And grid.Rows(count).Cells(Cabecera.CodCarta).Value = codigo Then
                encontrado = True
            Else
                count = count + 1
            End If
        End While
        If encontrado = True Then
            resultado = count
        End If

        Return resultado

    End Function
    ''' <summary>
    ''' Same scan as FindRowIndexByItem, except that the Tipo cell is compared with
    ''' objItem.SourcePath.
    ''' </summary>
    Private Function FindRowIndexByEntry(ByVal objItem As ConfigValues, ByVal codigo As Int64, ByVal grid As DataGridView, ByVal precio As Double, ByVal porcentajeIva As Double) As Integer
        Dim resultado = -1
        Dim count As Integer = 0
        Dim encontrado As Boolean = False
        While encontrado = False And count < grid.Rows.Count
            If grid.Rows(count).Cells(Cabecera.Tipo).Value = objItem.SourcePath And grid.Rows(count).Cells(Cabecera.Codigo).Value = precio And grid.Rows(count).Cells(Cabecera.precioCoste).Value = porcentajeIva And grid.Rows(count).Cells(Cabecera.CodCarta).Value = codigo Then
                encontrado = True
            Else
                count = count + 1
            End If
        End While
        If encontrado = True Then
            resultado = count
        End If

        Return resultado

    End Function
#End Region
    Public Sub AumentarTotalesCabeceraFactura(ByVal bd As ConexionNet, ByVal total As Double, ByVal impuesto As Double, ByVal impuesto2 As Double, ByVal descuento As Double)
        Dim sql As String
        sql = ""
        ' Invariant culture keeps the decimal point as a dot whatever the machine's locale, so
        ' 12.5 is written as 12.5, never 12,5. Each term adds to the stored column instead of
        ' replacing it.
        sql = "Total=Total + " & total.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", "
        sql = sql & "Impuesto= Impuesto + " & impuesto.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", "
        sql = sql & "descuentosGlobal= descuentosGlobal + " & descuento.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", "

        ' Targets the header numbered by CurrentSaleNumber, which NuevaVenta sets, rather than a
        ' number passed in.
        bd.Update_BD_Local(tabla_Ventas, sql, "", False, "WHERE NumVenta=" & CurrentSaleNumber, False, "", "", "", -1)
    End Sub
    Public Sub AsignarClienteCabeceraFactura(ByVal bd As ConexionNet, ByVal NumVentaParametro As Int64, ByVal codCliente As Long)
        ' Unlike the totals update, this one overwrites the client of the sale number passed as an
        ' argument.
        Dim resul As Integer = bd.Update_BD_Local(tabla_Ventas, "CodCliente=" & codCliente & ", ", "", False, "WHERE NumVenta=" & NumVentaParametro, False, "", "", "", -1)

    End Sub
    Public Function ObtenerItemXCodigo(ByVal bd As ConexionNet, ByVal codigo As String, Optional ByVal promo As Integer = -1, Optional ByVal porcentajaDesc As Double = 0) As Object
        Dim sql As String
        Dim Item As ReadingRecord = Nothing
        ' Quotes in the barcode are doubled so it stays one SQL literal; when no product matches,
        ' the function returns Nothing.
        sql = "Select * from Productos Where CodBarras='" & Replace(codigo, "'", "''") & "'"

        Dim dt As DataTableReader = bd.ConsultaBD_DataTableReader(sql)
        If dt.Read Then
            Dim conExisiteEnStock As Boolean = False

            Dim precio As Double = dt("Precio") ' TipoProducto:0-Producto, Tipo:1-producto,
            ' A null menu code becomes "0".
            Dim codCarta As String = IIf(IsDBNull(dt(cabCodCarta)), 0, dt(cabCodCarta).ToString)

            ' Discount promotions negate the price and replace the menu code; any other promo
            ' value, including the default -1, keeps both as read from the product.
            If (promo = Promociones.Descuento_Invitacion Or promo = Promociones.Descuento_Precio_1 Or promo = Promociones.Agrupada_Descuento) Then

                If promo = Promociones.Descuento_Invitacion Then
                    precio = precio * -1
                    codCarta = -100 ' significa descuento invitacion
                ElseIf promo = Promociones.Descuento_Precio_1 Then
                    precio = precio * -1
                    codCarta = -200 ' significa descunto Precio 1
                ElseIf promo = Promociones.Agrupada_Descuento Then
                    codCarta = -99 ' significa agrupada descuento
                    Dim descuento As Double
                    ' The grouped discount is a percentage of the price: 12 at 25 percent gives 3,
                    ' which after rounding is stored negated.
                    descuento = Math.Round((precio) * (porcentajaDesc / 100), 4)
                    precio = Math.Round(RoundToThousandth(descuento), RoundingDigits)
                    precio = precio * -1
                ElseIf promo = Promociones.Agrupada Then 'si es una agrupada como viene en el codigo de barras se deja, no se toca
                End If
            End If

            ' A null print group defaults to 4.
            Dim GrupoImpresión As Integer = IIf(IsDBNull(dt("GrupoImpresion")), 4, dt("GrupoImpresion"))
            Item = New ReadingRecord(codCarta, dt(cabnomStockNomArt).ToString, dt(cabCodFam).ToString, dt(cabCodSub).ToString, dt(cabNomart).ToString, precio, dt(cabTipoProducto), dt(cabTIpo), 0, conExisiteEnStock, GrupoImpresión, 0, 0, False)
        End If
        Return Item
    End Function
    Public Function ObtenerNumUltimaModificacion(ByVal bd As ConexionNet, ByVal numFactura As Int64, ByRef precio As Double) As Int64
        Dim resultado As Int64 = -1
        Dim Sql As String = "SELECT * FROM " & tabla_Modificaciones & " WHERE " & _
                       "NumVenta = " & numFactura & " ORDER BY " & cabNumDeInsercion & " DESC;"
        ' Sorting by insertion number, highest first, makes the first row the latest modification;
        ' with no row, -1 is returned and precio keeps its incoming value.
        Dim dt As DataTableReader = bd.ConsultaBD_DataTableReader(Sql)
        If dt.Read Then
            resultado = dt(cabNumDeInsercion) ' ojo de momento quitado al NumFila

            precio = dt(cabPrecio)
        End If
        dt.Close()
        Return resultado
    End Function

#Region "Nueva Venta"
    Public Sub NuevaVenta(ByVal bd As ConexionNet, ByVal codCliente As Long, ByVal empleado As String, ByVal codEmpleado As String, ByVal codMesa As Long, ByVal codSalon As Long)
        Dim sql As String = ""
        Dim fechaVenta As Date
        Dim horaVenta As Date
        ' The new number is kept in CurrentSaleNumber for later calls on this sale.
        CurrentSaleNumber = ObtenerNumVenta(bd)
        fechaVenta = System.DateTime.Now.ToShortDateString
        horaVenta = System.DateTime.Now.ToShortTimeString

        ' CLng throws on a non-numeric employee code, before anything is written.
        codEmpleadoActivo = CLng(codEmpleado)

        ' Each value is wrapped in single quotes and followed by a comma; free-text fields have
        ' their quotes doubled so they stay inside the literal.
        sql = sql & "'" & CurrentSaleNumber & "', "
        ' Date and time are written as text in the current culture's short patterns.
        sql = sql & "'" & System.DateTime.Now.ToShortDateString & "', "
        sql = sql & "'" & codCliente & "', "
        sql = sql & "'" & Replace(empleado, "'", "''") & "', "
        sql = sql & "'" & System.DateTime.Now.ToShortTimeString & "', "
        sql = sql & "'" & codEmpleado & "', "
        sql = sql & "'" & CodigoVendedorVenta & "', "
        sql = sql & "'" & Replace(ClientAddress, "'", "''") & "', "
        sql = sql & "'" & nomImpresora & "', "
        sql = sql & "'" & nomImpresoraDestinoApertura & "', "
        sql = sql & "'" & nomImpresoraDestinoCierre & "', "
        sql = sql & "'" & disenoBoton & "', "
        sql = sql & "'" & tamanioEtiquetas & "', "
        sql = sql & "'" & Replace(nombreTrabajadorVenta, "'", "''") & "', "
        sql = sql & "'" & MonedaPagado & "', "

        sql = sql & "'" & issimpleImpresora & "', "
        sql = sql & "'" & lanzarComandayticket & "', "
        sql = sql & "'" & Replace(nombreSalon, "'", "''") & "', "
        sql = sql & "'" & codMesa & "', "
        sql = sql & "'" & Replace(nombreMesa, "'", "''") & "', "
        sql = sql & "'" & codSalon & "', "
        sql = sql & "'" & tipoLineaVenta & "', "
        Dim variosClientes As String = ""
        sql = sql & "'" & variosClientes & "', "
        sql = sql & "'" & variosClientes & "', "
        sql = sql & "'" & Replace(ClientAddress, "'", "''") & "', "

        sql = sql + "" & cabVariosClientes & ", "


        bd.Insert_BD_Local(tabla_Ventas, sql, _tienda, False, "")
    End Sub

#End Region

    Public Function obtenerComisionCompartidaXCodEmpleado(ByVal bd As ConexionNet, ByVal codigo As Long) As Double
        Dim porcentaje As Double = 0
        Dim dt As DataTableReader = bd.ConsultaBD_DataTableReader("SELECT porcentajeComision FROM Promociones_Compartidas where CodEmpleado=" & codigo)
        ' Only the first row is read; an employee with no shared promotion gets 0.
        If dt.Read Then
            porcentaje = dt("porcentajeComision")
        End If
        Return porcentaje
    End Function
    Public Sub AñadirEmpleadoVentaCompartidaTemp(ByVal bd As ConexionNet, ByVal NumVentaParametro As Int64, ByVal codEmp As Long, ByVal codItem As Long, ByVal tipo_Item As String, ByVal importe As Double, ByVal porcentajeComision As Double)
        ' si el empleado no está aún en el array compartidos hay que insertarlo
        Dim Sql As String = "SELECT * FROM Cabecera_Ventas_Comision_Dividida_Temp WHERE NumVenta =" & NumVentaParametro & " and CodEmp=" & codEmp & " and codItem=" & codItem & " and tipo_Item='" & Replace(tipo_Item, "'", "''") & "'"
        ' Looking up sale, employee, item and type first means repeated calls insert at most one
        ' row for that combination.
        Dim dt As DataTableReader = bd.ConsultaBD_DataTableReader(Sql)
        If dt.Read Then
            'ya existe al menos una comision con ese empleado
        Else
            Dim SqlInsert As String = ""
            SqlInsert = SqlInsert & "" & cabNumVenta & "=" & NumVentaParametro & ", "
            SqlInsert = SqlInsert & "CodEmp=" & codEmp & ", "
            SqlInsert = SqlInsert & "codItem=" & codItem & ", "
            SqlInsert = SqlInsert & "porcentajeComision=" & porcentajeComision & ", "
            SqlInsert = SqlInsert & "tipo_Item='" & Replace(tipo_Item, "'", "''") & "', "

            ' Two decimals with digit grouping off, so 1234.5 becomes 1234.50 with no thousands
            ' separator.
            SqlInsert = SqlInsert & "Importe='" & FormatNumber(importe, 2, , , TriState.False) & "', "
            bd.Insert_BD_Local(tabla_Cabecera_Ventas_Comision_Dividida_Temp, SqlInsert, _tienda, False, "")
            'se inserta
        End If

    End Sub

End Class
