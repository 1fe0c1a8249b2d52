' Adds a menu item to the sale's line grid, or updates the existing line for the same item and
' employee, counting diners, courses and extras according to ordenMenu. VentaMenu writes the
' counters into the grid row and the sale header through ModificarCabecera_Factura_temp_menu. For
' a new line or a new diner it then refills the row and saves it through GrabarDetalleFacturaTemp,
' which reads back the cells just filled. It also adds the amount to the header totals and the
' on-screen total. ObtenerUltimoIndiceMenu finds the newest menu line for a menu code.
Imports System.Math
Imports UtilidadesNet
Imports App

Partial Public Class Venta

    ''' <summary>
    ''' Builds one statement text by appending, for each field, a fragment from App.StringTable, the
    ''' cell's value as text and fragment 4143. The row must already hold every cell read here,
    ''' because the values are concatenated as they stand.
    ''' </summary>
    Public Sub GrabarDetalleFacturaTemp(bd As ConexionNet, filaGrid As DataGridViewRow, nuevo As Boolean)
        Dim sql_update As String = ""
        sql_update = App.StringTable.GetText(4118) & CashDeskHelpers.CurrentSaleNumber & App.StringTable.GetText(4143)
        sql_update = sql_update & App.StringTable.GetText(4146) & filaGrid.Cells("artId").Value & App.StringTable.GetText(4143)
        sql_update = sql_update & App.StringTable.GetText(4161) & filaGrid.Cells("artdescripcion").Value & App.StringTable.GetText(4143)
        sql_update = sql_update & App.StringTable.GetText(52988) & filaGrid.Cells("antcantidad").Value & App.StringTable.GetText(4143)
        sql_update = sql_update & App.StringTable.GetText(4201) & filaGrid.Cells("antcostemedio").Value & App.StringTable.GetText(4143)
        sql_update = sql_update & App.StringTable.GetText(53007) & filaGrid.Cells("anttotalivaincluido").Value & App.StringTable.GetText(4143)
        sql_update = sql_update & App.StringTable.GetText(4252) & filaGrid.Cells("antpvpconiva").Value & App.StringTable.GetText(4143)
        sql_update = sql_update & App.StringTable.GetText(53022) & filaGrid.Cells("antpvpsiniva").Value & App.StringTable.GetText(4143)
        sql_update = sql_update & App.StringTable.GetText(4300) & filaGrid.Cells("impiva").Value & App.StringTable.GetText(4143)
        sql_update = sql_update & App.StringTable.GetText(4319) & filaGrid.Cells("tiposiva").Value & App.StringTable.GetText(4143)
        sql_update = sql_update & App.StringTable.GetText(4346) & filaGrid.Cells("codigoempleado").Value & App.StringTable.GetText(4143)
        ' When codigoempleado is -1, meaning the line has no single employee, empty text is
        ' written in place of the names from Camarero.
        sql_update = sql_update & App.StringTable.GetText(4371) & IIf(filaGrid.Cells("codigoempleado").Value = -1, "", filaGrid.Cells("Camarero").Value) & App.StringTable.GetText(4143)
        sql_update = sql_update & App.StringTable.GetText(4402) & filaGrid.Cells("linecomindicecomensal").Value & App.StringTable.GetText(4143)
        sql_update &= App.StringTable.GetText(4417)
        sql_update = sql_update & App.StringTable.GetText(4444) & filaGrid.Cells(App.StringTable.GetText(35577)).Value & App.StringTable.GetText(4143)
        sql_update = sql_update & App.StringTable.GetText(4508) & filaGrid.Cells(App.StringTable.GetText(73112)).Value & App.StringTable.GetText(4143)
        sql_update = sql_update & App.StringTable.GetText(4542) & filaGrid.Cells("ComentarioCodigo").Value & App.StringTable.GetText(4143)
        sql_update = sql_update & App.StringTable.GetText(4571) & filaGrid.Cells("haycomentarioenlinea").Value & App.StringTable.GetText(4143)
        sql_update = sql_update & App.StringTable.GetText(4584) & filaGrid.Cells(App.StringTable.GetText(73150)).Value & App.StringTable.GetText(4143)
        sql_update = sql_update & App.StringTable.GetText(4601) & filaGrid.Cells("linebdindiceliena").Value & App.StringTable.GetText(4143)

        ' A new line is inserted with two extra fragments appended. An existing line is updated
        ' with a condition built from the current sale number, artId and linecomindicecomensal.
        If nuevo Then
            'no uso el campo id
            sql_update &= App.StringTable.GetText(53047)
            sql_update &= App.StringTable.GetText(53068)
            bd.Insert_BD_Local("albdetallebase64", sql_update, _tienda, _migracion, "")
            Dim ID_ALBDETALLE As Long = -1
        Else
            Dim gv As Integer = bd.Update_BD_Local("albdetallebase64", sql_update, _tienda, _migracion, App.StringTable.GetText(43962) & CashDeskHelpers.CurrentSaleNumber & App.StringTable.GetText(43991) & filaGrid.Cells("artId").Value & App.StringTable.GetText(13245) & App.StringTable.GetText(63099) & filaGrid.Cells("linecomindicecomensal").Value, False, "", "", "", -1)
            Dim ID_ALBDETALLE As Long = -1
        End If

    End Sub

    ''' <summary>
    ''' The item must be a CashDeskHelpers.ConfigValues and each entry of ListaEmpleadosVenta must
    ''' be a CashDeskHelpers.ItemDetails, or the conversions below fail.
    ''' </summary>
    Public Sub VentaMenu(ByVal bd As ConexionNet, ByVal item As Object, ByVal grid_detalles As DataGridView, cantidad As Double, ByVal ordenMenu As Integer, ByVal numventa As String, cajaTotal As TextBox, ByVal ListaEmpleadosVenta As List(Of Object))
        Dim esnuevo As Boolean = False
        Dim CamarerosLineas As String = ""
        Dim ID_Empleado As Long = -1
        Dim itemSeleccionado As CashDeskHelpers.ConfigValues = item
        ' The price comes from Scale, and precioconiva keeps that same value for the rest of the
        ' method.
        Dim precioSiniva As Double = itemSeleccionado.Scale
        Dim precioconiva As Double = precioSiniva

        Dim preciocantdescuento = cantidad
        ' descuentoTotal is never changed below, so every discount product is 0 and
        ' anttotaldescuento equals price times quantity.
        Dim descuentoTotal As Double = 0
        Dim cantidadLinea As Double
        ' Example: entries named A with category Bar and B with category Sala give "A(B), B(S), ",
        ' and the trim below leaves "A(B), B(S)". Max keeps an empty list at "".
        For Each linea As CashDeskHelpers.ItemDetails In ListaEmpleadosVenta
            CamarerosLineas = CamarerosLineas & linea.Name & "(" & Mid(linea.Category, 1, 1) & ")" & ", "
        Next
        CamarerosLineas = Mid(CamarerosLineas, 1, Max(CamarerosLineas.Length - 2, 0)) 'QUITAMOS LA ULTIMA COMA Y EL ESPACIO del final 
        ' Only a single employee gives a real employee id. With none or several, ID_Empleado stays
        ' -1.
        If ListaEmpleadosVenta.Count = 1 Then
            ID_Empleado = CLng(CType(ListaEmpleadosVenta(0), CashDeskHelpers.ItemDetails).Code)
        End If
        Dim indiceComensales As Integer = 0
        Dim do_while As Boolean = False
        Dim contSalida As Integer = 0
        Dim contExtra As Integer = 0
        Dim indiceLinea As Integer = -1

        ' A result of -1 is handled as no matching line, so a new row is added.
        indiceLinea = FindRowIndexByEntry(item, ID_Empleado, grid_detalles, precioSiniva, Round(descuentoTotal * preciocantdescuento, 4))

        If indiceLinea = -1 Then  'Es un articulo nuevo
            esnuevo = True
            grid_detalles.Rows.Add()
            indiceLinea = grid_detalles.Rows.Count - 1
            cantidadLinea = cantidad
            ' On a new line, 1 counts a diner, 2 a course and 3 an extra. Any other value leaves
            ' all three at 0, but the line is still written.
            Select Case ordenMenu
                Case 1
                    indiceComensales = 1
                Case 2
                    contSalida = 1
                Case 3
                    contExtra = 1
            End Select
            do_while = True

        Else 'YA EXISTE ESE ARTÍCULO Y MENU EN EL TPV, MODIFICAMOS SU LINEA
            Dim c As Integer = 0
            ' The current counters are read first so only the chosen one grows. Only ordenMenu 1
            ' raises the quantity and rewrites the line. Example: linespax 2, antcantidad 2,
            ' cantidad 1 gives 3 and 3. ordenMenu 2 with linecomcontinuadorcantidad 4 gives 5,
            ' with quantity and price unchanged.
            indiceComensales = grid_detalles.Rows(indiceLinea).Cells("linespax").Value
            contSalida = grid_detalles.Rows(indiceLinea).Cells("linecomcontinuadorcantidad").Value
            contExtra = grid_detalles.Rows(indiceLinea).Cells("linecomentrecomidasextra").Value

            Select Case ordenMenu
                Case 1
                    indiceComensales = 1 + grid_detalles.Rows(indiceLinea).Cells("linespax").Value
                    cantidadLinea = cantidad + grid_detalles.Rows(indiceLinea).Cells("antcantidad").Value
                    do_while = True
                Case 2
                    contSalida = 1 + grid_detalles.Rows(indiceLinea).Cells("linecomcontinuadorcantidad").Value
                Case 3
                    contExtra = 1 + grid_detalles.Rows(indiceLinea).Cells("linecomentrecomidasextra").Value
            End Select
            c = (indiceComensales + contSalida)
        End If
        ' The counters are stored in the grid on both paths, before the header receives the same
        ' values.
        grid_detalles.Rows(indiceLinea).Cells("linespax").Value = indiceComensales
        grid_detalles.Rows(indiceLinea).Cells("linecomcontinuadorcantidad").Value = contSalida
        grid_detalles.Rows(indiceLinea).Cells("linecomentrecomidasextra").Value = contExtra

        'REPETIMOS LA OPERACION DE MODIFICAR LOS TOTAIES DE LA TABLA CABECERA
        ModificarCabecera_Factura_temp_menu(indiceComensales, contSalida, contExtra, numventa)

        ' This block runs only for a new line or an added diner. For courses and extras, only the
        ' counters and header change.
        If do_while = True Then
            ' Tax and line totals use the full line quantity. The header and text box below add
            ' only the quantity sold now. Example: price 10, existing quantity 2, cantidad 1 gives
            ' a line total of 30 but adds 10 to the totals.
            Dim totalivalinea As Double = CashDeskHelpers.RoundToThousandth(ObtenerValorImpuesto(CashDeskHelpers.TaxMode, precioSiniva * cantidadLinea, itemSeleccionado.Margin))
            ''Rellenamos el grid de detalle de factura
            grid_detalles.Rows(indiceLinea).Cells("artId").Value = itemSeleccionado.SourcePath
            grid_detalles.Rows(indiceLinea).Cells("antcantidad").Value = cantidadLinea
            grid_detalles.Rows(indiceLinea).Cells("artdescripcion").Value = itemSeleccionado.TargetPath
            grid_detalles.Rows(indiceLinea).Cells("antpvpsiniva").Value = precioconiva
            grid_detalles.Rows(indiceLinea).Cells("Camarero").Value = CamarerosLineas
            grid_detalles.Rows(indiceLinea).Cells("antcantidad").Value = cantidadLinea
            grid_detalles.Rows(indiceLinea).Cells("anttotalivaincluido").Value = Round(CashDeskHelpers.RoundToThousandth(precioSiniva * cantidadLinea), CashDeskHelpers.RoundingDigits)
            grid_detalles.Rows(indiceLinea).Cells("avinum").Value = numventa
            grid_detalles.Rows(indiceLinea).Cells("antpvpconiva").Value = Round(descuentoTotal * cantidadLinea, 4)
            grid_detalles.Rows(indiceLinea).Cells("antcostemedio").Value = 0
            grid_detalles.Rows(indiceLinea).Cells("linpeso").Value = False
            grid_detalles.Rows(indiceLinea).Cells("ltm").Value = True
            grid_detalles.Rows(indiceLinea).Cells("artidparaarticulosacumulados").Value = itemSeleccionado.SourcePath 'si luego se compacta, para comprobar si es el mismo
            grid_detalles.Rows(indiceLinea).Cells("impiva").Value = totalivalinea
            grid_detalles.Rows(indiceLinea).Cells("lineaesitemacumulado").Value = False
            grid_detalles.Rows(indiceLinea).Cells("tiposiva").Value = itemSeleccionado.Margin
            grid_detalles.Rows(indiceLinea).Cells("codigoempleado").Value = ID_Empleado
            grid_detalles.Rows(indiceLinea).Cells("linea_grupo_unid_box").Value = 0
            ' Both index cells take the row position plus one. The update condition and
            ' ObtenerUltimoIndiceMenu read linecomindicecomensal.
            grid_detalles.Rows(indiceLinea).Cells("linecomindicecomensal").Value = indiceLinea + 1
            grid_detalles.Rows(indiceLinea).Cells("linebdindiceliena").Value = indiceLinea + 1
            grid_detalles.Rows(indiceLinea).Cells("ComentarioCodigo").Value = -1
            grid_detalles.Rows(indiceLinea).Cells("haycomentarioenlinea").Value = 0
            grid_detalles.Rows(indiceLinea).Cells("anttotaldescuento").Value = Round(CashDeskHelpers.RoundToThousandth(precioSiniva * cantidadLinea - descuentoTotal), CashDeskHelpers.RoundingDigits)

            ' With descuentoTotal at 0 this always runs. Setting the selected text colour to the
            ' selection background keeps the zero hidden when the row is selected.
            If descuentoTotal <= 0 Then
                grid_detalles.Rows(indiceLinea).Cells("antpvpconiva").Style.ForeColor = Color.White
                grid_detalles.Rows(indiceLinea).Cells("antpvpconiva").Style.SelectionForeColor = grid_detalles.DefaultCellStyle.SelectionBackColor
            End If

            grid_detalles.Rows(indiceLinea).DefaultCellStyle.BackColor = Color.LightGreen
            ' Saving must follow the cell assignments above, since GrabarDetalleFacturaTemp reads
            ' every value from this row.
            GrabarDetalleFacturaTemp(bd, grid_detalles.Rows(indiceLinea), esnuevo)
            AumentarTotalesCabeceraFactura(bd, Round(CashDeskHelpers.RoundToThousandth(precioSiniva * cantidad), CashDeskHelpers.RoundingDigits), totalivalinea, 0, descuentoTotal)

            ' An empty box counts as 0, and text that is not a number makes CDbl throw. Text and
            ' Tag receive the same formatted total.
            Dim importeAnterior As Double = If(cajaTotal.Text.Length = 0, 0, CDbl(cajaTotal.Text))
            'Pon el nuevo total a pagar en la caja de texto
            cajaTotal.Text = FormatNumber(CashDeskHelpers.RoundToThousandth(importeAnterior + (precioSiniva * cantidad)), CashDeskHelpers.RoundingDigits)
            cajaTotal.Tag = FormatNumber(CashDeskHelpers.RoundToThousandth(importeAnterior + (precioSiniva * cantidad)), CashDeskHelpers.RoundingDigits)
        End If
    End Sub
 
    ''' <summary>
    ''' Scans from the last row upward and stops at the first row with ltm True and artId equal to
    ''' codMenu, returning its linecomindicecomensal. Example: menu lines at rows 1 and 4 return row
    ''' 4's value. It returns -1 for an empty grid or no match.
    ''' </summary>
    Public Function ObtenerUltimoIndiceMenu(ByVal grid_detalles As DataGridView, ByVal codMenu As Integer) As Integer
        Dim Salida As Integer = -1
        Dim i As Integer = grid_detalles.Rows.Count - 1
        Dim fin As Boolean = False
        Do While fin = False And i >= 0
            If grid_detalles.Rows(i).Cells("ltm").Value = True And grid_detalles.Rows(i).Cells("artId").Value = codMenu Then
                fin = True
                Salida = grid_detalles.Rows(i).Cells("linecomindicecomensal").Value
            Else
                i = i - 1
            End If
        Loop
        Return Salida
    End Function

End Class
