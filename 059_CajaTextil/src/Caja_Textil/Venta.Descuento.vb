' Opens a cash drawer using device settings read from the database, and spreads a sale-level
' discount over the rows of a sale grid. AbrirCajetin reads a settings row keyed by
' GlobalState.LicenseKey, splits one column into printer and serial-port fields, and may show a
' drawer configuration form. AplicarDescuento turns the requested discount into one figure and
' hands it to ApplyDiscountToRows. That method rewrites each row's price, discount and tax cells,
' saves the row, re-splits shared-employee amounts and calls RefreshSaleTotals after every row.
' GlobalState.MaxRecords serves as the sale code for all row and total updates.
Imports System.Data.OleDb
Imports Billing

Namespace Caja_Textil
Partial Public Class Venta
    Public Sub AbrirCajetin(bd As Utilidades.ConexionBD, con As OleDbConnection)
        Dim mostrarCajetin As Boolean = NumberTable.GetInt32(56248) <> 0
        Dim dr_datos As System.Data.DataTableReader
        ' Only the first row returned is used. If no row is read, the drawer stays shut and the
        ' flag keeps its initial value.
        dr_datos = bd.ConsultaBD_DataTableReader(StringTable.GetString(116715) & GlobalState.LicenseKey & StringTable.GetString(116863))
        If dr_datos.Read Then
            ' IsDBNull is folded into 1 or 0 and compared with a table value, so that value
            ' decides whether a null or a filled settings column reaches the parsing branch.
            If If(IsDBNull(dr_datos(StringTable.GetString(116896))), 1, 0) = NumberTable.GetInt32(56252) Then
                ' Each setting defaults to an empty string, so Abrir still gets five strings when
                ' the stored setting holds fewer pieces.
                Dim impresora As String = ""
                Dim puertoCom As String = ""
                Dim baudios As String = ""
                Dim paridad As String = ""
                Dim bitsDeParada As String = ""
                ' Every field is cut from the same column with the same separator. The UBound test
                ' compares the piece count with a table value before indexing, so a short setting
                ' leaves the field empty instead of raising IndexOutOfRangeException.
                If UBound(Split(dr_datos(StringTable.GetString(116896)), StringTable.GetString(6918), NumberTable.GetInt32(56256), CType(NumberTable.GetInt32(56260), CompareMethod)), NumberTable.GetInt32(56264)) > NumberTable.GetInt32(56268) Then
                    impresora = Split(dr_datos(StringTable.GetString(116896)), StringTable.GetString(6918), NumberTable.GetInt32(56272), CType(NumberTable.GetInt32(56276), CompareMethod))(NumberTable.GetInt32(56280))
                End If
                If UBound(Split(dr_datos(StringTable.GetString(116896)), StringTable.GetString(6918), NumberTable.GetInt32(56284), CType(NumberTable.GetInt32(56288), CompareMethod)), NumberTable.GetInt32(56292)) > NumberTable.GetInt32(56296) Then
                    puertoCom = Split(dr_datos(StringTable.GetString(116896)), StringTable.GetString(6918), NumberTable.GetInt32(56300), CType(NumberTable.GetInt32(56304), CompareMethod))(NumberTable.GetInt32(56308))
                End If
                If UBound(Split(dr_datos(StringTable.GetString(116896)), StringTable.GetString(6918), NumberTable.GetInt32(56312), CType(NumberTable.GetInt32(56316), CompareMethod)), NumberTable.GetInt32(56320)) > NumberTable.GetInt32(56324) Then
                    baudios = Split(dr_datos(StringTable.GetString(116896)), StringTable.GetString(6918), NumberTable.GetInt32(56328), CType(NumberTable.GetInt32(56332), CompareMethod))(NumberTable.GetInt32(56336))
                End If
                If UBound(Split(dr_datos(StringTable.GetString(116896)), StringTable.GetString(6918), NumberTable.GetInt32(56340), CType(NumberTable.GetInt32(56344), CompareMethod)), NumberTable.GetInt32(56348)) > NumberTable.GetInt32(56352) Then
                    paridad = Split(dr_datos(StringTable.GetString(116896)), StringTable.GetString(6918), NumberTable.GetInt32(56356), CType(NumberTable.GetInt32(56360), CompareMethod))(NumberTable.GetInt32(56364))
                End If
                ' Unlike the four checks above, this one folds a less-than comparison into 1 or 0
                ' and matches it against a table value.
                If If(UBound(Split(dr_datos(StringTable.GetString(116896)), StringTable.GetString(6918), NumberTable.GetInt32(56368), CType(NumberTable.GetInt32(56372), CompareMethod)), NumberTable.GetInt32(56376)) < NumberTable.GetInt32(56380), 1, 0) = NumberTable.GetInt32(56384) Then
                    bitsDeParada = Split(dr_datos(StringTable.GetString(116896)), StringTable.GetString(6918), NumberTable.GetInt32(56388), CType(NumberTable.GetInt32(56392), CompareMethod))(NumberTable.GetInt32(56396))
                End If
                ' A null port column becomes an empty string. IIf evaluates both branches, so the
                ' column is read either way.
                Dim puerto As String = IIf(IsDBNull(dr_datos(StringTable.GetString(86761))), "", dr_datos(StringTable.GetString(86761)))
                Dim abrirCajonMoneda As New Ticket.CajonMonedas
                ' Abrir takes another column of the same row plus the parsed fields. It must run
                ' before the reader is closed, because the row cannot be read afterwards.
                abrirCajonMoneda.Abrir(dr_datos(StringTable.GetString(86679)), puerto, impresora, puertoCom, baudios, paridad, bitsDeParada)
                mostrarCajetin = NumberTable.GetInt32(56400) <> 0
            End If
        End If
        ' The reader is closed whether or not a row was found. An exception above would skip this
        ' close.
        dr_datos.Close()
        If mostrarCajetin Then
            ' Instance receives the open connection and the current document state. Show is
            ' non-modal, so AbrirCajetin returns without waiting for the form.
            Dim frm_cajetin As Ticket.frm_ConfCajetin = Ticket.frm_ConfCajetin.Instance(con, GlobalState.DocumentSeries, GlobalState.DocumentNumber, GlobalState.Resizer, GlobalState.ReceiptType)
            frm_cajetin.Show()
        End If
    End Sub

    ''' <summary>
    ''' tipo selects how importe is read. One case turns an amount into a share of the displayed
    ''' total times a table factor (importe 10 with total 200 gives 0.05 times the factor). The
    ''' other passes importe through unchanged. An unmatched tipo leaves importeDescuento at 0, yet
    ''' rows are still rewritten, saved and totalled.
    ''' </summary>
    Public Sub AplicarDescuento(bd As Utilidades.ConexionBD, tipo As String, importe As Double, grid As DataGridView, cajaTotal As TextBox)
        Dim importeDescuento As Double
        Dim tipoDescuento As String = tipo
        Select Case tipoDescuento
            Case StringTable.GetString(38707)
                ' The text converts implicitly to Double. Empty or non-numeric text throws
                ' InvalidCastException, and a total of 0 yields Infinity or NaN.
                Dim total As Double = cajaTotal.Text
                importeDescuento = importe / total * NumberTable.GetDouble(56412)
            Case StringTable.GetString(38686)
                importeDescuento = importe
        End Select

        ApplyDiscountToRows(bd, GlobalState.MaxRecords, importeDescuento, grid, cajaTotal)
    End Sub

    Private Sub ApplyDiscountToRows(bd As Utilidades.ConexionBD, cod_vta As Long, descuento As Double, grid As DataGridView, cajaTotal As TextBox)
        With grid
            For Each fila As DataGridViewRow In .Rows
                Dim cantidad As Double = fila.Cells(StringTable.GetString(786)).Value
                Dim imp_pvp_sin_iva As Double = fila.Cells(StringTable.GetString(3103)).Value

                ' The row discount is the net price times descuento over a table divisor D. For
                ' example, net 50 with descuento 10 gives 500/D.
                Dim descuento_fila As Double = imp_pvp_sin_iva * (descuento / NumberTable.GetDouble(56420)) 'porcentaje de descuento a fila
                Dim imp_pvp_sin_iva_neto As Double = imp_pvp_sin_iva - descuento_fila

                Dim impPvpSinIvaConDto As Double = imp_pvp_sin_iva - descuento_fila
                ' Tax and surcharge are both recomputed from the discounted net, using the demo
                ' flag and the row's own rate cells.
                Dim impPvpIvaConDto As Double = ObtenerValorImpuesto(GlobalState.IsDemoMode, impPvpSinIvaConDto, fila.Cells(StringTable.GetString(3373)).Value)
                Dim impRecargoConDto As Double = ObtenerValorImpuesto(GlobalState.IsDemoMode, impPvpSinIvaConDto, fila.Cells(StringTable.GetString(3534)).Value)

                fila.Cells(StringTable.GetString(3103)).Value = Math.Round(imp_pvp_sin_iva_neto, NumberTable.GetInt32(56428))
                ' += adds to the discount already in the cell, so applying a discount twice
                ' accumulates in that column while the net price drops again.
                fila.Cells(StringTable.GetString(3136)).Value += Math.Round(descuento_fila, NumberTable.GetInt32(56432))
                fila.Cells(StringTable.GetString(3346)).Value = Math.Round(impPvpIvaConDto, NumberTable.GetInt32(56436))
                fila.Cells(StringTable.GetString(3503)).Value = Math.Round(impRecargoConDto, NumberTable.GetInt32(56440))
                ' The row is saved only after its cells are rewritten, so the stored values
                ' include the discount.
                SaveLocalSale(bd, fila, NumberTable.GetInt32(56444) <> 0)

                'GESTION EMPLEADO DE LA VENTA
                Dim codEmpleado As Long = fila.Cells(StringTable.GetString(3408)).Value
                ' Only rows whose employee code equals a table value take the shared-sale path.
                Select Case codEmpleado
                    Case NumberTable.GetInt32(56448)
                        Dim empleadosComp As List(Of Long) = getEmpleadosComparteVenta(bd, GlobalState.MaxRecords, fila.Cells(StringTable.GetString(3042)).Value, fila.Cells(StringTable.GetString(3441)).Value)
                        ' The discounted net is split evenly: 90 among 3 employees gives 30 each.
                        ' An empty list makes this Double division yield Infinity or NaN rather
                        ' than throw.
                        Dim imp_pvp_sin_iva_unid_dividido As Double = imp_pvp_sin_iva_neto / empleadosComp.Count
                        ' This runs once per row, before the per-employee calls below, with the
                        ' row key, sale code and second key joined into one statement.
                        Dim resulGrabacion As Integer = bd.GrabacionBD(StringTable.GetString(116915) & fila.Cells(StringTable.GetString(3042)).Value _
                            & StringTable.GetString(117030) & cod_vta _
                            & StringTable.GetString(117073) & fila.Cells(StringTable.GetString(3441)).Value & StringTable.GetString(5897))
                        For Each e As Long In empleadosComp
                            ' Every employee receives the same divided amount, plus a commission
                            ' looked up for that employee.
                            AñadirEmpleadoVentaCompartidaTemp(bd, cod_vta, e, fila.Cells(StringTable.GetString(3042)).Value, fila.Cells(StringTable.GetString(3441)).Value, imp_pvp_sin_iva_unid_dividido, obtenerComisionCompartidaXCodEmpleado(bd, e))
                        Next
                End Select

                ' Totals are re-queried and written after each row, not once at the end, so the
                ' text box tracks the running state.
                RefreshSaleTotals(bd, cod_vta, cajaTotal)
            Next
        End With
    End Sub

    'Permite que se actualice el total de la venta
    Private Sub RefreshSaleTotals(bd As Utilidades.ConexionBD, cod_vta As Long, cajaTotal As TextBox)
        ' cod_vta is appended straight into the query text.
        Dim consultaBD As String = StringTable.GetString(117116) & cod_vta
        Dim dr_datos As DataTableReader = bd.ConsultaBD_DataTableReader(consultaBD)
        If dr_datos.Read Then
            ' These table defaults stand in when the corresponding columns are null.
            Dim imp_pvp_iva_inc As Double = NumberTable.GetDouble(56452)
            Dim imp_rc As Double = NumberTable.GetDouble(56460)
            If If(IsDBNull(dr_datos(StringTable.GetString(29593))), 1, 0) = NumberTable.GetInt32(56468) Then
                imp_pvp_iva_inc = dr_datos(StringTable.GetString(29593))
            End If
            If If(IsDBNull(dr_datos(StringTable.GetString(29616))), 1, 0) = NumberTable.GetInt32(56472) Then
                imp_rc = dr_datos(StringTable.GetString(29616))
            End If
            ' The surcharge is added into the shown total in only one demo-flag case, chosen by a
            ' table value.
            If If(GlobalState.IsDemoMode, 1, 0) = NumberTable.GetInt32(56476) Then
                imp_pvp_iva_inc += imp_rc
            End If
            Dim sql As String = ""
            ' Doubles are concatenated using the current culture, so the decimal separator follows
            ' regional settings.
            sql = StringTable.GetString(29643) & imp_pvp_iva_inc & StringTable.GetString(6918)

            sql = sql & StringTable.GetString(29231) & imp_rc & StringTable.GetString(6918)

            ' A null column falls back to a table value. IIf reads the column in both cases.
            sql = sql & StringTable.GetString(7045) & IIf(IsDBNull(dr_datos(StringTable.GetString(29656))), NumberTable.GetInt32(56480), dr_datos(StringTable.GetString(29656))) & StringTable.GetString(6918)

            sql = sql & StringTable.GetString(6986) & IIf(IsDBNull(dr_datos(StringTable.GetString(29685))), NumberTable.GetInt32(56484), dr_datos(StringTable.GetString(29685))) & StringTable.GetString(6918)

            ' Update_BD_Local receives a target name, the assignment list, and a condition built
            ' from a fragment plus cod_vta.
            bd.Update_BD_Local(StringTable.GetString(24816), sql, "", NumberTable.GetInt32(56488) <> 0, StringTable.GetString(7839) & cod_vta _
                                     , NumberTable.GetInt32(56492) <> 0, "", "", "", NumberTable.GetInt32(56496))

            ' The TriState arguments of FormatNumber control, in order, the leading digit,
            ' parentheses for negatives and digit grouping, each taken from a table value.
            cajaTotal.Text = FormatNumber(imp_pvp_iva_inc, GlobalState.DecimalPlaces, CType(NumberTable.GetInt32(56500), TriState), CType(NumberTable.GetInt32(56504), TriState), CType(NumberTable.GetInt32(56508), TriState))
        End If
        ' The reader closes only if nothing above throws.
        dr_datos.Close()
    End Sub
End Class

End Namespace
