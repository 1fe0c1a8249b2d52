' Loads the detail lines of one sale from the database into a DataGridView, adding a row only for
' details whose amount to distribute (the field read into CantDistribuirEstable) is above zero,
' and deleting every other detail from the local table instead. Each added row is filled cell by
' cell from the reader and then coloured from its own flags, and one of those flags triggers an
' extra per-row query through IsSaleSettled. After the loop, column visibility is switched
' depending on whether any row showed a positive stable quantity. ObtenerCantidadVentasActivas is
' a separate single-query counter.
Imports UtilidadesNet

Partial Public Class Venta
    'PARTE 6

    Public Sub ObtenerDatosDetalle(ByVal bd As UtilidadesNet.ConexionNet, ByVal NumVenta As Long, ByVal grid As DataGridView)
        Dim ExisteEstable As Boolean = False
        ' NumVenta is a Long, so concatenating it between the two string-table fragments inserts
        ' only digits into the query.
        Dim strSQL As String = App.StringTable.GetText(62620) & NumVenta & App.StringTable.GetText(62731)
        Dim reader As DataTableReader = bd.ConsultaBD_DataTableReader(strSQL)
        While reader.Read = True
            ' IIf evaluates both branches and returns Object, so a null field becomes 0 and any
            ' other value is converted to Double. Values of 0 or below fall to the Else branch and
            ' are deleted, not shown.
            Dim CantDistribuirEstable As Double = IIf(IsDBNull(reader(App.StringTable.GetText(508))), 0, reader(App.StringTable.GetText(508))) 'NO PERMITIR MODIFICAR SI SON ARTICULOS ESTABLES (para obsequiar bebidas)
            If CantDistribuirEstable > 0 Then 'Si tiene cantidad a distribuir
                grid.Rows.Add()
                ' The new row is taken as the last one in the grid, so every following assignment
                ' targets it.
                Dim FilAc As Integer = grid.Rows.Count - 1

                grid.Rows(FilAc).Cells(App.StringTable.GetText(576)).Value = reader(App.StringTable.GetText(3582))
                grid.Rows(FilAc).Cells(App.StringTable.GetText(616)).Value = reader(App.StringTable.GetText(3595))
                grid.Rows(FilAc).Cells(App.StringTable.GetText(680)).Value = reader(App.StringTable.GetText(3612))
                grid.Rows(FilAc).Cells(App.StringTable.GetText(816)).Value = reader(App.StringTable.GetText(3635))
                grid.Rows(FilAc).Cells(App.StringTable.GetText(536)).Value = reader(App.StringTable.GetText(508))
                grid.Rows(FilAc).Cells(App.StringTable.GetText(667)).Value = reader(App.StringTable.GetText(849))

                ' This cell is filled from the NumVenta argument rather than from the reader.
                grid.Rows(FilAc).Cells(App.StringTable.GetText(908)).Value = NumVenta
                grid.Rows(FilAc).Cells(App.StringTable.GetText(741)).Value = reader(App.StringTable.GetText(713))
                grid.Rows(FilAc).Cells(App.StringTable.GetText(984)).Value = reader(App.StringTable.GetText(954))
                grid.Rows(FilAc).Cells(App.StringTable.GetText(1071)).Value = reader(App.StringTable.GetText(1009))
                grid.Rows(FilAc).Cells(App.StringTable.GetText(1118)).Value = reader(App.StringTable.GetText(1100))
                grid.Rows(FilAc).Cells(App.StringTable.GetText(1183)).Value = reader(App.StringTable.GetText(1137))
                grid.Rows(FilAc).Cells(App.StringTable.GetText(1242)).Value = reader(App.StringTable.GetText(1208))
                grid.Rows(FilAc).Cells(App.StringTable.GetText(1269)).Value = reader(App.StringTable.GetText(1269))
                grid.Rows(FilAc).Cells(App.StringTable.GetText(1357)).Value = reader(App.StringTable.GetText(1299))
                grid.Rows(FilAc).Cells(App.StringTable.GetText(1440)).Value = reader(App.StringTable.GetText(3664))
                grid.Rows(FilAc).Cells(App.StringTable.GetText(1554)).Value = reader(App.StringTable.GetText(171))
                grid.Rows(FilAc).Cells(App.StringTable.GetText(1609)).Value = reader(App.StringTable.GetText(1609))
                grid.Rows(FilAc).Cells(App.StringTable.GetText(1577)).Value = reader(App.StringTable.GetText(1577))
                grid.Rows(FilAc).Cells(App.StringTable.GetText(3687)).Value = reader(App.StringTable.GetText(3687))

                ' A single positive value here sets ExisteEstable for the whole sale. For example,
                ' a value of 2 paints this cell red, and at the end the grid shows columns 741 and
                ' 873 and hides 849.
                If grid.Rows(FilAc).Cells(App.StringTable.GetText(741)).Value > 0 Then
                    ExisteEstable = True
                    grid.Rows(FilAc).Cells(App.StringTable.GetText(741)).Style.BackColor = Color.IndianRed  'RESALTAR EN ROJO CUANDO SON PRODUCTOS ES
                Else
                    ' Zero values are hidden by a transparent text colour instead of being
                    ' cleared, so the cell still holds 0.
                    grid.Rows(FilAc).Cells(App.StringTable.GetText(741)).Style.ForeColor = Color.Transparent 'ocultar las cantidades 0 estables, no ponemos - 0 repetidos, dejamos solo el que hay en azul claro.
                    ' Matching the selection text colour to the selection background keeps the
                    ' zero hidden when the row is selected.
                    grid.Rows(FilAc).Cells(App.StringTable.GetText(741)).Style.SelectionForeColor = grid.DefaultCellStyle.SelectionBackColor
                End If

                ' The current quantity is field 849 minus field 713, rounded to RoundingDigits.
                ' For example, 5 and 2 give 3.
                grid.Rows(FilAc).Cells(App.StringTable.GetText(873)).Value = Math.Round(reader(App.StringTable.GetText(849)) - reader(App.StringTable.GetText(713)), App.CashDeskHelpers.RoundingDigits) 'CANTIDAD ACTUAL DEL DETALLE, A VISUALIZAR Y SOBRE QUE PUEDE APLICAR VARIACIONES DE PVP 

                'PONER BACKGROUND COLOR PARA LOS IMPRESOS EN COCINA Y EN COMANDERO:
                If grid.Rows(FilAc).Cells(App.StringTable.GetText(1118)).Value = True Then
                    ' This issues one more database query for each row with this flag set.
                    ' Unsettled rows turn light green and settled ones turn yellow.
                    If IsSaleSettled(bd, reader(App.StringTable.GetText(3582))) = False Then
                        grid.Rows(FilAc).DefaultCellStyle.BackColor = Color.LightGreen
                    Else
                        grid.Rows(FilAc).DefaultCellStyle.BackColor = Color.Yellow
                    End If
                End If
                'si es artículo estable del catálogo, ocultamos los pvp 0 (los que están canjeados):
                If grid.Rows(FilAc).Cells(App.StringTable.GetText(1071)).Value = True Then
                    ' Only when the price is exactly 0 are both this cell and the 849 cell hidden,
                    ' again by transparent text.
                    If grid.Rows(FilAc).Cells(App.StringTable.GetText(680)).Value = 0 Then
                        grid.Rows(FilAc).Cells(App.StringTable.GetText(680)).Style.ForeColor = Color.Transparent
                        grid.Rows(FilAc).Cells(App.StringTable.GetText(849)).Style.ForeColor = Color.Transparent
                    End If
                End If
                'si es el articulo de incrementos, lo pintamos de amarillo
                If Not IsDBNull(reader(App.StringTable.GetText(67140))) Then
                    If reader(App.StringTable.GetText(67140)) = 1 Then 'Es el articulo del incremento
                        grid.Rows(FilAc).Cells(App.StringTable.GetText(536)).Style.BackColor = Color.Yellow
                    End If
                End If

            Else
                ' The delete condition is concatenated from the sale number and this row's fields
                ' 171 and 3582, so it removes only the matching detail.
                bd.Delete_BD_Local(App.StringTable.GetText(4666), "", False, App.StringTable.GetText(43962) & NumVenta & App.StringTable.GetText(74157) & reader(App.StringTable.GetText(171)) & App.StringTable.GetText(43991) & reader(App.StringTable.GetText(3582)) & App.StringTable.GetText(13245))
            End If
        End While
        ' The reader is closed before the columns change. ExisteEstable now reflects every row
        ' that was read.
        reader.Close()
        ' Exactly one of the two column sets ends up visible: either the stable and
        ' current-quantity columns, or column 849.
        If ExisteEstable = True Then 'SI HAY ARTICULOS ESTABLES CON CANTIDAD RESTANTE POR DISTRIBUIR EN ESTA VENTA
            grid.Columns(App.StringTable.GetText(741)).Visible = True
            grid.Columns(App.StringTable.GetText(873)).Visible = True
            grid.Columns(App.StringTable.GetText(849)).Visible = False
        Else
            grid.Columns(App.StringTable.GetText(741)).Visible = False
            grid.Columns(App.StringTable.GetText(873)).Visible = False
            grid.Columns(App.StringTable.GetText(849)).Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Returns False when the query gives no row or the flag is null. Otherwise it returns the
    ''' stored boolean for the detail id.
    ''' </summary>
    Private Function IsSaleSettled(ByVal bd As ConexionNet, ByVal IdDetalle As Integer) As Boolean
        Dim Resultado As Boolean = False
        Dim strSQL As String = App.StringTable.GetText(111314) & IdDetalle & App.StringTable.GetText(111405)
        Dim reader As DataTableReader = bd.ConsultaBD_DataTableReader(strSQL)
        If reader.Read Then
            Resultado = IIf(IsDBNull(reader(App.StringTable.GetText(30588))), False, reader(App.StringTable.GetText(30588)))
        End If
        reader.Close()
        Return Resultado
    End Function

    ''' <summary>
    ''' Returns 0 when the query yields no row. Otherwise only the first row's count field is read.
    ''' </summary>
    Public Function ObtenerCantidadVentasActivas(ByVal bd As ConexionNet) As Integer
        Dim Resultado As Integer = 0
        Dim strSQL As String = App.StringTable.GetText(111436)
        Dim reader As DataTableReader = bd.ConsultaBD_DataTableReader(strSQL)
        If reader.Read = True Then Resultado = reader(App.StringTable.GetText(31618))
        reader.Close()
        Return Resultado
    End Function

End Class
