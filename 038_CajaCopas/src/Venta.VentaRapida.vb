' Records quick sales on a ticket grid. VentaMenuFast adds a menu line and VentaItemFast adds a
' dish line. Each fills the row's cells by column names looked up through App.StringTable, saves
' the row with GrabarDetalleFacturaTemp, adds to the invoice header with
' AumentarTotalesCabeceraFactura and adds the amount to the running total shown in cajaTotal. The
' grid is the shared state: menu rows carry a flag cell set to True, and VentaItemFast counts
' those rows through obtenerCantidadMenusCargadosFast to decide whether a menu already sold covers
' a dish, which is then priced at zero. PintarFila hides the price cells of such lines.
Partial Public Class Venta

    ''' <summary>
    ''' Sells cantidad menus of the menu passed in item. ordenMenu picks which of the three menu
    ''' counters is set, and numventa is the sale number written to the row and passed to
    ''' ModificarCabecera_Factura_temp_menu.
    ''' </summary>
    Public Sub VentaMenuFast(bd As UtilidadesNet.ConexionNet, item As Object, grid_detalles As DataGridView, cantidad As Double, ordenMenu As Integer, numventa As String, cajaTotal As System.Windows.Forms.TextBox, ListaEmpleadosVenta As List(Of Object))

        Dim grabarDetallesTemp = False
        Dim TotalPVP As Double = 0
        Dim empleadosVenta As String = ""
        Dim empleadoNumeroFicha As Long = -1

        Dim menu As App.CashDeskHelpers.ConfigValues = CType(item, App.CashDeskHelpers.ConfigValues)
        ' A menu with IncludeHeaders is sold at price 0, and further down its row turns yellow and
        ' its price cells are hidden. Any other menu is priced at menu.Scale.
        Dim precioMenu As Double = IIf(menu.IncludeHeaders, 0, menu.Scale)
        Dim precioMenuSinCoste As Double = precioMenu
        Dim cantidadPlatos As Double = cantidad
        Dim impuesto As Double = 0
        Dim numMenus As Double

        Dim esModificado As Boolean = False

        Dim citem As App.CashDeskHelpers.ItemDetails
        ' Joins each employee as Name, " - ", the first letter of Category and "; ". The next step
        ' cuts the trailing "; ", and Math.Max keeps the length at zero for an empty list.
        For Each citem In ListaEmpleadosVenta
            empleadosVenta = empleadosVenta & citem.Name & " - " & Mid(citem.Category, 1, 1) & "; "
        Next
        empleadosVenta = Mid(empleadosVenta, 1, Math.Max(empleadosVenta.Length - 2, 0))

        ' The employee code is kept only when exactly one employee takes part; with none or
        ' several it stays -1.
        If ListaEmpleadosVenta.Count = 1 Then
            empleadoNumeroFicha = CType(ListaEmpleadosVenta(0), App.CashDeskHelpers.ItemDetails).Code
        End If

        Dim contarMenus1 As Integer = 0
        Dim contarMenus2 As Integer = 0
        Dim contarMenus3 As Integer = 0

        Dim indice = -1



        ' indice is still -1 here, so a fresh row is appended on each call and its index becomes
        ' the last row index.
        If (indice = -1) Then
            grabarDetallesTemp = True

            Dim fila = grid_detalles.Rows.Add()
            indice = grid_detalles.Rows.Count - 1
            numMenus = cantidad

            ' Only the counter matching ordenMenu is set to 1; a value outside 1 to 3 leaves all
            ' three at 0.
            Select Case ordenMenu
                Case 1
                    contarMenus1 = 1
                Case 2
                    contarMenus2 = 1
                Case 3
                    contarMenus3 = 1
            End Select
            esModificado = True
        Else
            Dim sumMenus = 0

            contarMenus1 = grid_detalles.Rows(indice).Cells(App.StringTable.GetText(340)).Value
            contarMenus2 = grid_detalles.Rows(indice).Cells(App.StringTable.GetText(389)).Value
            contarMenus3 = grid_detalles.Rows(indice).Cells(App.StringTable.GetText(438)).Value

            Select Case ordenMenu
                Case 1
                    contarMenus1 = 1 + grid_detalles.Rows(indice).Cells(App.StringTable.GetText(340)).Value
                Case 2
                    contarMenus2 = 1 + grid_detalles.Rows(indice).Cells(App.StringTable.GetText(389)).Value
                Case 3
                    contarMenus3 = 1 + grid_detalles.Rows(indice).Cells(App.StringTable.GetText(438)).Value
            End Select

            sumMenus = contarMenus1 + contarMenus2

            If sumMenus Mod 2 <> 0 Then
                cantidadPlatos = cantidad + grid_detalles.Rows(indice).Cells(App.StringTable.GetText(536)).Value
                esModificado = True
            End If

        End If

        ' The same three counter values are written to the row and passed with numventa to
        ' ModificarCabecera_Factura_temp_menu.
        grid_detalles.Rows(indice).Cells(App.StringTable.GetText(340)).Value = contarMenus1
        grid_detalles.Rows(indice).Cells(App.StringTable.GetText(389)).Value = contarMenus2
        grid_detalles.Rows(indice).Cells(App.StringTable.GetText(438)).Value = contarMenus3

        ModificarCabecera_Factura_temp_menu(contarMenus1, contarMenus2, contarMenus3, numventa)

        If esModificado Then
            ' Tax is computed on the whole line amount for the current tax regime and the menu's
            ' Margin, then rounded with RoundToThousandth; for example price 10 and 2 menus give a
            ' base of 20.
            impuesto = App.CashDeskHelpers.RoundToThousandth(ObtenerValorImpuesto(App.CashDeskHelpers.TaxRegime, precioMenu * cantidadPlatos, menu.Margin))

            ' Menu rows store SourcePath both as the code (576) and in cell 1183, and set cell
            ' 1118 to True. obtenerCantidadMenusCargadosFast finds menu rows by that code and that
            ' flag.
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(576)).Value = menu.SourcePath
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(536)).Value = cantidadPlatos
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(616)).Value = menu.TargetPath
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(680)).Value = precioMenuSinCoste
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(816)).Value = empleadosVenta

            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(536)).Value = cantidadPlatos
            ' The amount is rounded twice, first with RoundToThousandth, then with Math.Round to
            ' RoundingDigits decimals.
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(667)).Value = Math.Round(App.CashDeskHelpers.RoundToThousandth(precioMenu * cantidadPlatos), App.CashDeskHelpers.RoundingDigits) '-- importe
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(908)).Value = numventa
            ' TotalPVP stays 0 in this method, so the cost cell always receives 0.
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(741)).Value = Math.Round(0 * cantidadPlatos, 4)
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(984)).Value = 0
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(1071)).Value = False
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(1118)).Value = True
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(1183)).Value = menu.SourcePath
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(1242)).Value = impuesto
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(1269)).Value = False
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(1357)).Value = menu.Margin
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(1440)).Value = empleadoNumeroFicha
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(1523)).Value = 0 '-- numplato

            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(1554)).Value = indice + 1
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(1609)).Value = -1 'numero marcha
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(1577)).Value = 0 'tipoitem

            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(3687)).Value = indice + 1 'pos linea principal
            ' The net value is the line amount minus TotalPVP, which here equals the amount
            ' because TotalPVP is 0.
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(873)).Value = Math.Round(App.CashDeskHelpers.RoundToThousandth((precioMenu * cantidadPlatos) - TotalPVP), App.CashDeskHelpers.RoundingDigits)

            ' With TotalPVP at 0, the cost cell text is made invisible. Setting the selection fore
            ' color to the grid's selection back color keeps it hidden when the row is selected.
            If TotalPVP <= 0 Then
                grid_detalles.Rows(indice).Cells(App.StringTable.GetText(741)).Style.ForeColor = System.Drawing.Color.Transparent
                grid_detalles.Rows(indice).Cells(App.StringTable.GetText(741)).Style.SelectionForeColor = grid_detalles.DefaultCellStyle.SelectionBackColor
            End If

            If menu.IncludeHeaders Then
                PintarFila(grid_detalles, indice)
            End If

            If menu.IncludeHeaders Then
                grid_detalles.Rows(indice).DefaultCellStyle.BackColor = Color.Yellow
            Else
                grid_detalles.Rows(indice).DefaultCellStyle.BackColor = Color.LightGreen
            End If

            ' grabarDetallesTemp is True on this path.
            GrabarDetalleFacturaTemp(bd, grid_detalles.Rows(indice), grabarDetallesTemp)

            ' The header grows by precioMenuSinCoste times cantidad, together with the tax and
            ' TotalPVP just written to the row.
            AumentarTotalesCabeceraFactura(bd, Math.Round(App.CashDeskHelpers.RoundToThousandth(precioMenuSinCoste * cantidad), App.CashDeskHelpers.RoundingDigits), impuesto, 0, TotalPVP)

            ' Empty text counts as 0. The new total is the old total plus price times quantity,
            ' for example 12 + 8.5 × 2 = 29. It is formatted with RoundingDigits and copied into
            ' Tag as well.
            Dim cantidadAcumulada As Double = If(cajaTotal.Text.Length = 0, 0, CType(cajaTotal.Text, Double))
            cajaTotal.Text = FormatNumber(App.CashDeskHelpers.RoundToThousandth(cantidadAcumulada + (precioMenu * cantidad)), App.CashDeskHelpers.RoundingDigits)
            cajaTotal.Tag = FormatNumber(App.CashDeskHelpers.RoundToThousandth(cantidadAcumulada + (precioMenu * cantidad)), App.CashDeskHelpers.RoundingDigits)
        End If

    End Sub

    ''' <summary>
    ''' Sells a dish. plato.Sequence 0 is an à la carte dish at its own price, while 1 to 3 is a
    ''' course of the menu whose code is plato.Rank; such a dish is free while loaded menus still
    ''' cover that course.
    ''' </summary>
    Public Sub VentaItemFast(bd As UtilidadesNet.ConexionNet, item As Object, menu As Object, ListaEmpleadosVenta As List(Of Object), unidades As Double, grid_detalles As DataGridView, cajaTotal As System.Windows.Forms.TextBox, tipo_itemVenta As String, Optional precio As Double = -1, Optional VentaXPeso As Boolean = False)

        ' When verificarStock returns False, nothing is written to the grid, the header or the
        ' total.
        If verificarStock(bd, item, unidades, tipo_itemVenta, grid_detalles, False) = False Then
            Exit Sub
        End If

        Dim grabarDetallesTemp As Boolean = False
        Dim marca As Boolean = False
        Dim seHanVendidoPlatos As Boolean = False
        Dim empleadosVenta As String = ""
        Dim empleadoNumeroFicha As Long = -1

        Dim plato As App.CashDeskHelpers.ReadingRecord = CType(item, App.CashDeskHelpers.ReadingRecord)
        Dim menuSeleccionado As App.CashDeskHelpers.ConfigValues = CType(menu, App.CashDeskHelpers.ConfigValues)
        Dim NombrePlato As String = plato.Name
        ' Stored later as the row's item type (1577): 0 for à la carte, otherwise the course
        ' number.
        Dim numMenusVendidos As Integer = plato.Sequence
        Dim SI_menus As String = "SI_"
        Dim SI_menusYaCargado As String = "SI_menus Ya cargado"
        Dim SI_platoVenta As String = "SI_Plato en venta"
        Dim precioVenta As Double = plato.Minimum
        Dim precioVentaSinMenu As Double = precioVenta
        Dim unidadesVenta As Double = unidades
        Dim numeroMenuFila As Integer = 0
        Dim TotalPVP As Double = 0
        Dim numeroMenuSeleccionado As Integer = -1
        Dim impuesto As Double
        Dim PVPMenuSinPatatas As Double = precioVenta

        Dim esModificada As Boolean = False
        Dim citem As App.CashDeskHelpers.ItemDetails
        For Each citem In ListaEmpleadosVenta
            empleadosVenta = empleadosVenta & citem.Name & " - " & Mid(citem.Category, 1, 1) & "; "
        Next
        empleadosVenta = Mid(empleadosVenta, 1, Math.Max(empleadosVenta.Length - 2, 0))

        If ListaEmpleadosVenta.Count = 1 Then
            empleadoNumeroFicha = CType(ListaEmpleadosVenta(0), App.CashDeskHelpers.ItemDetails).Code
        End If

        Dim indice = -1 ' indice de la fila del grid donde está el plato seleccionado


        ' An à la carte dish keeps its own price and always gets a new row here, because indice is
        ' still -1.
        If plato.Sequence = 0 Then
            ' platos de carta
            grabarDetallesTemp = True
            If indice = -1 Or VentaXPeso Then
                seHanVendidoPlatos = True
                Dim nuevaFila = grid_detalles.Rows.Add
                indice = grid_detalles.Rows.Count - 1
            Else
                unidades = unidades + grid_detalles.Rows(indice).Cells(App.StringTable.GetText(536)).Value
                numeroMenuFila = grid_detalles.Rows(indice).Cells(App.StringTable.GetText(1269)).Value
            End If
        Else

            esModificada = False
            '-------------------------------------------------------------
            '-- Escoger la posicion del menu 

            numeroMenuSeleccionado = ObtenerUltimoIndiceMenu(grid_detalles, plato.Rank)

            ' cantidadMenus is the total quantity of menu rows with code plato.Rank. numPlatos
            ' comes from ObtenerCantidadPlatosFast for the same menu and course.
            Dim cantidadMenus As Integer = obtenerCantidadMenusCargadosFast(grid_detalles, plato.Rank)
            Dim numPlatos As Integer = ObtenerCantidadPlatosFast(grid_detalles, plato.Rank, plato.Sequence)

            ' Each course has its own allowance per menu: PageWidth, PageHeight and Copies for
            ' courses 1 to 3. If allowance times menus exceeds the dishes counted, the dish is
            ' covered. For example, allowance 1, 2 menus and 1 dish counted gives 2 > 1, so the
            ' dish is sold at 0 under the name "SI_" plus its name.
            Select Case plato.Sequence
                Case 1
                    If (menuSeleccionado.PageWidth * cantidadMenus) > numPlatos Then
                        NombrePlato = SI_menus & NombrePlato
                        precioVenta = 0
                        precioVentaSinMenu = 0
                        marca = True
                        numMenusVendidos = plato.Sequence
                        esModificada = True
                    End If
                Case 2
                    If (menuSeleccionado.PageHeight * cantidadMenus) > numPlatos Then
                        NombrePlato = SI_menus & NombrePlato
                        precioVenta = 0
                        precioVentaSinMenu = 0
                        marca = True
                        numMenusVendidos = plato.Sequence
                        esModificada = True
                    End If
                Case 3
                    If (menuSeleccionado.Copies * cantidadMenus) > numPlatos Then
                        NombrePlato = SI_menus & NombrePlato
                        precioVenta = 0
                        precioVentaSinMenu = 0
                        marca = True
                        numMenusVendidos = plato.Sequence
                        esModificada = True
                    End If
            End Select

            ' A dish whose own price is 0 also sets marca, so its price cells are hidden like
            ' those of covered dishes.
            If precioVenta = 0 Then
                marca = True
            End If
            '-----------------------------------------------------------------------
            If indice = -1 Then
                seHanVendidoPlatos = True
                Dim nuevaFila = grid_detalles.Rows.Add
                indice = grid_detalles.Rows.Count - 1
                grabarDetallesTemp = True
            Else
                unidades = unidades + grid_detalles.Rows(indice).Cells(App.StringTable.GetText(536)).Value
                grabarDetallesTemp = True
            End If

        End If

        If grabarDetallesTemp Then

            ' Tax uses the dish's Average as its rate argument and the line amount, which is 0 for
            ' a covered dish.
            impuesto = App.CashDeskHelpers.RoundToThousandth(ObtenerValorImpuesto(App.CashDeskHelpers.TaxRegime, precioVenta * unidades, plato.Average))  ' necesito solo para si hay cambio de impuestos

            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(576)).Value = plato.Code
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(616)).Value = NombrePlato
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(680)).Value = precioVentaSinMenu
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(667)).Value = Math.Round(App.CashDeskHelpers.RoundToThousandth(precioVenta * unidades), App.CashDeskHelpers.RoundingDigits) '-- importe
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(816)).Value = empleadosVenta
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(536)).Value = unidades
            ' Unlike menu lines, dish lines take the invoice number from CurrentSaleNumber and not from
            ' an argument.
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(908)).Value = App.CashDeskHelpers.CurrentSaleNumber
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(741)).Value = Math.Round(TotalPVP * unidades, 4)
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(984)).Value = 0
            ' esModificada is True only for a dish covered by a menu.
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(1071)).Value = esModificada
            ' False keeps dish rows out of the menu count in obtenerCantidadMenusCargadosFast.
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(1118)).Value = False
            ' plato.Rank goes into the same cell where menu rows keep their own code.
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(1183)).Value = plato.Rank
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(1242)).Value = impuesto
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(1357)).Value = plato.Average
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(1440)).Value = empleadoNumeroFicha
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(1554)).Value = indice + 1
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(1609)).Value = plato.Level 'numero marcha
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(1577)).Value = numMenusVendidos 'tipoitem
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(3687)).Value = numeroMenuSeleccionado 'pos linea principal
            grid_detalles.Rows(indice).Cells(App.StringTable.GetText(873)).Value = Math.Round(App.CashDeskHelpers.RoundToThousandth((precioVenta * unidades) - TotalPVP), App.CashDeskHelpers.RoundingDigits)

            ' TotalPVP is 0, so the cost cell text is painted white, and the selection fore color
            ' matches the selection back color.
            If TotalPVP <= 0 Then
                grid_detalles.Rows(indice).Cells(App.StringTable.GetText(741)).Style.ForeColor = System.Drawing.Color.White
                grid_detalles.Rows(indice).Cells(App.StringTable.GetText(741)).Style.SelectionForeColor = grid_detalles.DefaultCellStyle.SelectionBackColor
            End If

            ' seHanVendidoPlatos is True whenever this call appended the row.
            GrabarDetalleFacturaTemp(bd, grid_detalles.Rows(indice), seHanVendidoPlatos)


            ' Uses unidadesVenta, the quantity passed in, rather than unidades, so the header and
            ' cajaTotal grow only by this call's sale; a covered dish adds 0.
            AumentarTotalesCabeceraFactura(bd, Math.Round(App.CashDeskHelpers.RoundToThousandth(precioVenta * unidadesVenta), App.CashDeskHelpers.RoundingDigits), impuesto, 0, TotalPVP)

            If marca Then
                PintarFila(grid_detalles, indice)
            End If

            Dim cantidadAcumulada As Double = If(cajaTotal.Text.Length = 0, 0, CType(cajaTotal.Text, Double))
            cajaTotal.Text = FormatNumber(App.CashDeskHelpers.RoundToThousandth(cantidadAcumulada + (precioVenta * unidadesVenta)), App.CashDeskHelpers.RoundingDigits)
            cajaTotal.Tag = FormatNumber(App.CashDeskHelpers.RoundToThousandth(cantidadAcumulada + (precioVenta * unidadesVenta)), App.CashDeskHelpers.RoundingDigits)


        End If

    End Sub

    ''' <summary>
    ''' Hides the text of cells 680 (unit price) and 849 in one row by making their fore color
    ''' transparent. The cell values themselves are left unchanged.
    ''' </summary>
    Public Sub PintarFila(grid As DataGridView, fila As Long)
        grid.Rows(fila).Cells(App.StringTable.GetText(680)).Style.ForeColor = System.Drawing.Color.Transparent
        grid.Rows(fila).Cells(App.StringTable.GetText(849)).Style.ForeColor = System.Drawing.Color.Transparent
    End Sub

    ''' <summary>
    ''' Sums the quantity cell of each row whose code equals codigoMenu and whose menu flag cell is
    ''' True, which is how VentaMenuFast marks its rows. An empty grid gives 0. `And` evaluates both
    ''' comparisons on every row.
    ''' </summary>
    Function obtenerCantidadMenusCargadosFast(ByVal grid As DataGridView, ByVal codigoMenu As String) As Integer

        Dim i As Integer
        Dim respuesta As Integer = 0

        For i = 0 To grid.Rows.Count - 1
            If grid.Rows(i).Cells(App.StringTable.GetText(576)).Value = codigoMenu And grid.Rows(i).Cells(App.StringTable.GetText(1118)).Value = True Then
                respuesta = respuesta + grid.Rows(i).Cells(App.StringTable.GetText(536)).Value
            End If
        Next

        Return respuesta

    End Function


End Class
