' Fills the ControlPago grid with one row per concept and twelve month columns, then fills
' dgvTotales with a single row of monthly totals and lblTotal with their sum. CargarGrid does this
' in order. It labels and dates the month columns from dtpFecha, loads the concept rows with one
' query, runs one more query per row to place its amounts by month and year, and then adds up each
' column. The month columns' Tag values are the state shared between these steps, so they must be
' set before any amount is placed. All database reads go through _connection.Consultar, and each
' reader is closed after it is read.
Imports Singletons

Partial Public Class frmPrincipal
    Inherits Form

    ''' <summary>
    ''' Rebuilds both grids from scratch on each call, so it can run again whenever dtpFecha changes
    ''' without piling up rows. The window always spans twelve months, from one month before the
    ''' selected date to ten months after it.
    ''' </summary>
    Sub CargarGrid()

        'Variables para la consulta y lectura de los datos
        Dim strConsulta As String
        ' One reader variable serves the concept query and then each per-row amount query in turn.
        Dim dtrGastos As DataTableReader
        'Totales de cada mes
        Dim dblTotal1, dblTotal2, dblTotal3, dblTotal4, dblTotal5, dblTotal6, dblTotal7, dblTotal8, dblTotal9, dblTotal10, dblTotal11, dblTotal12 As Double
        ' Index returned by Rows.Add, used to address the row just created.
        Dim intFila As Integer
        ' Month and year of the record being placed. Both must match a column's Tag for the amount
        ' to land in that column.
        Dim intMes, intAnio As Integer
        Dim dblImporte As Double
        Dim fecha As Date
        Dim intColumna As Integer

        'Si el grid ya tiene renglones, los elimina
        If ControlPago.Rows.Count > 0 Then
            ' Without this clear, each call would append a second copy of every concept row, and
            ' the sums below would count them twice.
            ControlPago.Rows.Clear()
        End If

        'Encabezados de las columnas con el nombre del mes, comenzando un mes antes de la fecha seleccionada
        Me.ControlPago.Columns.Item(MessageCatalog.GetString(6729)).HeaderText = GetMessageForCode(Me.dtpFecha.Value.AddMonths(-1).Month)
        Me.ControlPago.Columns.Item(MessageCatalog.GetString(6744)).HeaderText = GetMessageForCode(Me.dtpFecha.Value.Month)
        Me.ControlPago.Columns.Item(MessageCatalog.GetString(6759)).HeaderText = GetMessageForCode(Me.dtpFecha.Value.AddMonths(1).Month)
        Me.ControlPago.Columns.Item(MessageCatalog.GetString(6774)).HeaderText = GetMessageForCode(Me.dtpFecha.Value.AddMonths(2).Month)
        Me.ControlPago.Columns.Item(MessageCatalog.GetString(6789)).HeaderText = GetMessageForCode(Me.dtpFecha.Value.AddMonths(3).Month)
        Me.ControlPago.Columns.Item(MessageCatalog.GetString(6804)).HeaderText = GetMessageForCode(Me.dtpFecha.Value.AddMonths(4).Month)
        Me.ControlPago.Columns.Item(MessageCatalog.GetString(6819)).HeaderText = GetMessageForCode(Me.dtpFecha.Value.AddMonths(5).Month)
        Me.ControlPago.Columns.Item(MessageCatalog.GetString(6834)).HeaderText = GetMessageForCode(Me.dtpFecha.Value.AddMonths(6).Month)
        Me.ControlPago.Columns.Item(MessageCatalog.GetString(6849)).HeaderText = GetMessageForCode(Me.dtpFecha.Value.AddMonths(7).Month)
        Me.ControlPago.Columns.Item(MessageCatalog.GetString(6864)).HeaderText = GetMessageForCode(Me.dtpFecha.Value.AddMonths(8).Month)
        Me.ControlPago.Columns.Item(MessageCatalog.GetString(6881)).HeaderText = GetMessageForCode(Me.dtpFecha.Value.AddMonths(9).Month)
        Me.ControlPago.Columns.Item(MessageCatalog.GetString(6898)).HeaderText = GetMessageForCode(Me.dtpFecha.Value.AddMonths(10).Month)

        'Cada columna guarda la fecha del mes que representa
        Me.ControlPago.Columns.Item(MessageCatalog.GetString(6729)).Tag = Me.dtpFecha.Value.AddMonths(-1)
        ' This column is tagged with dtpFecha itself, time of day included, but only its month and
        ' year are compared later.
        Me.ControlPago.Columns.Item(MessageCatalog.GetString(6744)).Tag = Me.dtpFecha.Value
        Me.ControlPago.Columns.Item(MessageCatalog.GetString(6759)).Tag = Me.dtpFecha.Value.AddMonths(1)
        Me.ControlPago.Columns.Item(MessageCatalog.GetString(6774)).Tag = Me.dtpFecha.Value.AddMonths(2)
        Me.ControlPago.Columns.Item(MessageCatalog.GetString(6789)).Tag = Me.dtpFecha.Value.AddMonths(3)
        Me.ControlPago.Columns.Item(MessageCatalog.GetString(6804)).Tag = Me.dtpFecha.Value.AddMonths(4)
        Me.ControlPago.Columns.Item(MessageCatalog.GetString(6819)).Tag = Me.dtpFecha.Value.AddMonths(5)
        Me.ControlPago.Columns.Item(MessageCatalog.GetString(6834)).Tag = Me.dtpFecha.Value.AddMonths(6)
        Me.ControlPago.Columns.Item(MessageCatalog.GetString(6849)).Tag = Me.dtpFecha.Value.AddMonths(7)
        Me.ControlPago.Columns.Item(MessageCatalog.GetString(6864)).Tag = Me.dtpFecha.Value.AddMonths(8)
        Me.ControlPago.Columns.Item(MessageCatalog.GetString(6881)).Tag = Me.dtpFecha.Value.AddMonths(9)
        Me.ControlPago.Columns.Item(MessageCatalog.GetString(6898)).Tag = Me.dtpFecha.Value.AddMonths(10)

        'Encabezados del grid de totales
        Me.dgvTotales.Columns.Item(MessageCatalog.GetString(6915)).HeaderText = GetMessageForCode(Me.dtpFecha.Value.AddMonths(-1).Month)
        Me.dgvTotales.Columns.Item(MessageCatalog.GetString(6930)).HeaderText = GetMessageForCode(Me.dtpFecha.Value.Month)
        Me.dgvTotales.Columns.Item(MessageCatalog.GetString(6945)).HeaderText = GetMessageForCode(Me.dtpFecha.Value.AddMonths(1).Month)
        Me.dgvTotales.Columns.Item(MessageCatalog.GetString(6960)).HeaderText = GetMessageForCode(Me.dtpFecha.Value.AddMonths(2).Month)
        Me.dgvTotales.Columns.Item(MessageCatalog.GetString(6975)).HeaderText = GetMessageForCode(Me.dtpFecha.Value.AddMonths(3).Month)
        Me.dgvTotales.Columns.Item(MessageCatalog.GetString(6990)).HeaderText = GetMessageForCode(Me.dtpFecha.Value.AddMonths(4).Month)
        Me.dgvTotales.Columns.Item(MessageCatalog.GetString(7005)).HeaderText = GetMessageForCode(Me.dtpFecha.Value.AddMonths(5).Month)
        Me.dgvTotales.Columns.Item(MessageCatalog.GetString(7020)).HeaderText = GetMessageForCode(Me.dtpFecha.Value.AddMonths(6).Month)
        Me.dgvTotales.Columns.Item(MessageCatalog.GetString(7035)).HeaderText = GetMessageForCode(Me.dtpFecha.Value.AddMonths(7).Month)
        Me.dgvTotales.Columns.Item(MessageCatalog.GetString(7050)).HeaderText = GetMessageForCode(Me.dtpFecha.Value.AddMonths(8).Month)
        Me.dgvTotales.Columns.Item(MessageCatalog.GetString(7067)).HeaderText = GetMessageForCode(Me.dtpFecha.Value.AddMonths(9).Month)
        Me.dgvTotales.Columns.Item(MessageCatalog.GetString(7084)).HeaderText = GetMessageForCode(Me.dtpFecha.Value.AddMonths(10).Month)

        'Carga los renglones del grid con los datos de la base de datos
        strConsulta = MessageCatalog.GetString(7101)
        dtrGastos = _connection.Consultar(strConsulta)

        ' One grid row is added per record returned. If the query returns nothing, the grid stays
        ' empty and every total below ends at zero.
        While dtrGastos.Read
            intFila = Me.ControlPago.Rows.Add()
            Me.ControlPago.Rows.Item(intFila).Cells.Item(MessageCatalog.GetString(7210)).Value = dtrGastos.Item(MessageCatalog.GetString(7227))
            ' This key cell must be filled here because the second pass builds each row's amount
            ' query from it.
            Me.ControlPago.Rows.Item(intFila).Cells.Item(MessageCatalog.GetString(7250)).Value = dtrGastos.Item(MessageCatalog.GetString(7250))
        End While
        ' The reader is closed before dtrGastos is reused for the per-row queries.
        dtrGastos.Close()

        'Recorre cada renglon y coloca el importe en la columna del mes que le corresponde
        For Each fila As DataGridViewRow In Me.ControlPago.Rows
            intMes = -1
            ' The row's key value is appended directly to the query text, so each concept gets its
            ' own query and the number of queries grows with the number of rows.
            strConsulta = MessageCatalog.GetString(7277) & fila.Cells.Item(MessageCatalog.GetString(7250)).Value
            dtrGastos = _connection.Consultar(strConsulta)

            While dtrGastos.Read
                ' Amount and date are converted with CDbl and CDate, so a record whose amount or
                ' date cannot be converted raises an error and stops the load.
                dblImporte = CDbl(dtrGastos.Item(MessageCatalog.GetString(7382)))
                fecha = CDate(dtrGastos.Item(MessageCatalog.GetString(7393)))
                ' A record whose month and year match no column, for example one dated before the
                ' first month or after the last, is read but placed nowhere.
                intMes = fecha.Month
                intAnio = fecha.Year

                ' Every column is visited, and the ElseIf chain picks out the month column at that
                ' index. For each record, each of the twelve month columns is therefore tested
                ' once, and all other columns fall through untouched.
                For intColumna = 0 To Me.ControlPago.Columns.Count - 1
                    If Me.ControlPago.Columns.Item(MessageCatalog.GetString(6729)).Index = intColumna Then
                        ' Example: with dtpFecha on 15 January 2024 this first column is tagged
                        ' December 2023. A record dated 10 December 2023 is added here, while one
                        ' dated 10 December 2024 matches no column because its year differs.
                        If Month(CDate(Me.ControlPago.Columns.Item(MessageCatalog.GetString(6729)).Tag)) = intMes And Year(CDate(Me.ControlPago.Columns.Item(MessageCatalog.GetString(6729)).Tag)) = intAnio Then
                            ' If several records for one concept fall in the same month, their
                            ' amounts are added together in the cell.
                            fila.Cells.Item(MessageCatalog.GetString(6729)).Value = CDbl(fila.Cells.Item(MessageCatalog.GetString(6729)).Value) + dblImporte
                        End If
                    ElseIf Me.ControlPago.Columns.Item(MessageCatalog.GetString(6744)).Index = intColumna Then
                        If Month(CDate(Me.ControlPago.Columns.Item(MessageCatalog.GetString(6744)).Tag)) = intMes And Year(CDate(Me.ControlPago.Columns.Item(MessageCatalog.GetString(6744)).Tag)) = intAnio Then
                            ' The first time a cell is used its Value is Nothing, which CDbl turns
                            ' into 0, so the first amount simply becomes the cell's value and
                            ' later ones are added to it.
                            fila.Cells.Item(MessageCatalog.GetString(6744)).Value = CDbl(fila.Cells.Item(MessageCatalog.GetString(6744)).Value) + dblImporte
                        End If
                    ElseIf Me.ControlPago.Columns.Item(MessageCatalog.GetString(6759)).Index = intColumna Then
                        If Month(CDate(Me.ControlPago.Columns.Item(MessageCatalog.GetString(6759)).Tag)) = intMes And Year(CDate(Me.ControlPago.Columns.Item(MessageCatalog.GetString(6759)).Tag)) = intAnio Then
                            fila.Cells.Item(MessageCatalog.GetString(6759)).Value = CDbl(fila.Cells.Item(MessageCatalog.GetString(6759)).Value) + dblImporte
                        End If
                    ElseIf Me.ControlPago.Columns.Item(MessageCatalog.GetString(6774)).Index = intColumna Then
                        If Month(CDate(Me.ControlPago.Columns.Item(MessageCatalog.GetString(6774)).Tag)) = intMes And Year(CDate(Me.ControlPago.Columns.Item(MessageCatalog.GetString(6774)).Tag)) = intAnio Then
                            fila.Cells.Item(MessageCatalog.GetString(6774)).Value = CDbl(fila.Cells.Item(MessageCatalog.GetString(6774)).Value) + dblImporte
                        End If
                    ElseIf Me.ControlPago.Columns.Item(MessageCatalog.GetString(6789)).Index = intColumna Then
                        If Month(CDate(Me.ControlPago.Columns.Item(MessageCatalog.GetString(6789)).Tag)) = intMes And Year(CDate(Me.ControlPago.Columns.Item(MessageCatalog.GetString(6789)).Tag)) = intAnio Then
                            fila.Cells.Item(MessageCatalog.GetString(6789)).Value = CDbl(fila.Cells.Item(MessageCatalog.GetString(6789)).Value) + dblImporte
                        End If
                    ElseIf Me.ControlPago.Columns.Item(MessageCatalog.GetString(6804)).Index = intColumna Then
                        If Month(CDate(Me.ControlPago.Columns.Item(MessageCatalog.GetString(6804)).Tag)) = intMes And Year(CDate(Me.ControlPago.Columns.Item(MessageCatalog.GetString(6804)).Tag)) = intAnio Then
                            fila.Cells.Item(MessageCatalog.GetString(6804)).Value = CDbl(fila.Cells.Item(MessageCatalog.GetString(6804)).Value) + dblImporte
                        End If
                    ElseIf Me.ControlPago.Columns.Item(MessageCatalog.GetString(6819)).Index = intColumna Then
                        If Month(CDate(Me.ControlPago.Columns.Item(MessageCatalog.GetString(6819)).Tag)) = intMes And Year(CDate(Me.ControlPago.Columns.Item(MessageCatalog.GetString(6819)).Tag)) = intAnio Then
                            fila.Cells.Item(MessageCatalog.GetString(6819)).Value = CDbl(fila.Cells.Item(MessageCatalog.GetString(6819)).Value) + dblImporte
                        End If
                    ElseIf Me.ControlPago.Columns.Item(MessageCatalog.GetString(6834)).Index = intColumna Then
                        If Month(CDate(Me.ControlPago.Columns.Item(MessageCatalog.GetString(6834)).Tag)) = intMes And Year(CDate(Me.ControlPago.Columns.Item(MessageCatalog.GetString(6834)).Tag)) = intAnio Then
                            fila.Cells.Item(MessageCatalog.GetString(6834)).Value = CDbl(fila.Cells.Item(MessageCatalog.GetString(6834)).Value) + dblImporte
                        End If
                    ElseIf Me.ControlPago.Columns.Item(MessageCatalog.GetString(6849)).Index = intColumna Then
                        If Month(CDate(Me.ControlPago.Columns.Item(MessageCatalog.GetString(6849)).Tag)) = intMes And Year(CDate(Me.ControlPago.Columns.Item(MessageCatalog.GetString(6849)).Tag)) = intAnio Then
                            fila.Cells.Item(MessageCatalog.GetString(6849)).Value = CDbl(fila.Cells.Item(MessageCatalog.GetString(6849)).Value) + dblImporte
                        End If
                    ElseIf Me.ControlPago.Columns.Item(MessageCatalog.GetString(6864)).Index = intColumna Then
                        If Month(CDate(Me.ControlPago.Columns.Item(MessageCatalog.GetString(6864)).Tag)) = intMes And Year(CDate(Me.ControlPago.Columns.Item(MessageCatalog.GetString(6864)).Tag)) = intAnio Then
                            fila.Cells.Item(MessageCatalog.GetString(6864)).Value = CDbl(fila.Cells.Item(MessageCatalog.GetString(6864)).Value) + dblImporte
                        End If
                    ElseIf Me.ControlPago.Columns.Item(MessageCatalog.GetString(6881)).Index = intColumna Then
                        If Month(CDate(Me.ControlPago.Columns.Item(MessageCatalog.GetString(6881)).Tag)) = intMes And Year(CDate(Me.ControlPago.Columns.Item(MessageCatalog.GetString(6881)).Tag)) = intAnio Then
                            fila.Cells.Item(MessageCatalog.GetString(6881)).Value = CDbl(fila.Cells.Item(MessageCatalog.GetString(6881)).Value) + dblImporte
                        End If
                    ElseIf Me.ControlPago.Columns.Item(MessageCatalog.GetString(6898)).Index = intColumna Then
                        If Month(CDate(Me.ControlPago.Columns.Item(MessageCatalog.GetString(6898)).Tag)) = intMes And Year(CDate(Me.ControlPago.Columns.Item(MessageCatalog.GetString(6898)).Tag)) = intAnio Then
                            fila.Cells.Item(MessageCatalog.GetString(6898)).Value = CDbl(fila.Cells.Item(MessageCatalog.GetString(6898)).Value) + dblImporte
                        End If
                    End If
                Next
            End While
            ' The reader is closed per row so the next row's query can reuse the variable. A row
            ' whose query returns no records keeps empty month cells.
            dtrGastos.Close()
        Next

        'Suma los importes de cada mes
        dblTotal1 = 0
        dblTotal2 = 0
        dblTotal3 = 0
        dblTotal4 = 0
        dblTotal5 = 0
        dblTotal6 = 0
        dblTotal7 = 0
        dblTotal8 = 0
        dblTotal9 = 0
        dblTotal10 = 0
        dblTotal11 = 0
        dblTotal12 = 0

        ' Runs only after every row's amounts have been placed, so each sum sees the final cell
        ' values.
        For Each filaTotal As DataGridViewRow In Me.ControlPago.Rows
            ' Cell values are Objects added to a Double through implicit conversion. Example:
            ' amounts of 100 and 50 in two rows' first month column give dblTotal1 = 150.
            dblTotal1 = dblTotal1 + filaTotal.Cells.Item(MessageCatalog.GetString(6729)).Value
            dblTotal2 = dblTotal2 + filaTotal.Cells.Item(MessageCatalog.GetString(6744)).Value
            dblTotal3 = dblTotal3 + filaTotal.Cells.Item(MessageCatalog.GetString(6759)).Value
            dblTotal4 = dblTotal4 + filaTotal.Cells.Item(MessageCatalog.GetString(6774)).Value
            dblTotal5 = dblTotal5 + filaTotal.Cells.Item(MessageCatalog.GetString(6789)).Value
            dblTotal6 = dblTotal6 + filaTotal.Cells.Item(MessageCatalog.GetString(6804)).Value
            dblTotal7 = dblTotal7 + filaTotal.Cells.Item(MessageCatalog.GetString(6819)).Value
            dblTotal8 = dblTotal8 + filaTotal.Cells.Item(MessageCatalog.GetString(6834)).Value
            dblTotal9 = dblTotal9 + filaTotal.Cells.Item(MessageCatalog.GetString(6849)).Value
            dblTotal10 = dblTotal10 + filaTotal.Cells.Item(MessageCatalog.GetString(6864)).Value
            dblTotal11 = dblTotal11 + filaTotal.Cells.Item(MessageCatalog.GetString(6881)).Value
            dblTotal12 = dblTotal12 + filaTotal.Cells.Item(MessageCatalog.GetString(6898)).Value
        Next

        'Despliega los totales en el grid de totales
        If Me.dgvTotales.Rows.Count > 0 Then
            ' The totals grid is cleared for the same reason as ControlPago, so the Rows.Add below
            ' always creates row 0.
            Me.dgvTotales.Rows.Clear()
        End If
        Me.dgvTotales.Rows.Add()
        ' The first column of the single totals row receives a fixed caption from MessageCatalog.
        Me.dgvTotales.Rows.Item(0).Cells.Item(MessageCatalog.GetString(7404)).Value = MessageCatalog.GetString(7431)

        ' A total is shown only when it is greater than zero. A month with no amounts, or whose
        ' amounts sum to zero or less, is left blank rather than showing 0.
        If dblTotal1 > 0 Then Me.dgvTotales.Rows.Item(0).Cells.Item(MessageCatalog.GetString(6915)).Value = dblTotal1
        If dblTotal2 > 0 Then Me.dgvTotales.Rows.Item(0).Cells.Item(MessageCatalog.GetString(6930)).Value = dblTotal2
        If dblTotal3 > 0 Then Me.dgvTotales.Rows.Item(0).Cells.Item(MessageCatalog.GetString(6945)).Value = dblTotal3
        If dblTotal4 > 0 Then Me.dgvTotales.Rows.Item(0).Cells.Item(MessageCatalog.GetString(6960)).Value = dblTotal4
        If dblTotal5 > 0 Then Me.dgvTotales.Rows.Item(0).Cells.Item(MessageCatalog.GetString(6975)).Value = dblTotal5
        If dblTotal6 > 0 Then Me.dgvTotales.Rows.Item(0).Cells.Item(MessageCatalog.GetString(6990)).Value = dblTotal6
        If dblTotal7 > 0 Then Me.dgvTotales.Rows.Item(0).Cells.Item(MessageCatalog.GetString(7005)).Value = dblTotal7
        If dblTotal8 > 0 Then Me.dgvTotales.Rows.Item(0).Cells.Item(MessageCatalog.GetString(7020)).Value = dblTotal8
        If dblTotal9 > 0 Then Me.dgvTotales.Rows.Item(0).Cells.Item(MessageCatalog.GetString(7035)).Value = dblTotal9
        If dblTotal10 > 0 Then Me.dgvTotales.Rows.Item(0).Cells.Item(MessageCatalog.GetString(7050)).Value = dblTotal10
        If dblTotal11 > 0 Then Me.dgvTotales.Rows.Item(0).Cells.Item(MessageCatalog.GetString(7067)).Value = dblTotal11
        ' The general total in lblTotal adds all twelve sums whatever their sign, so it can differ
        ' from the sum of the figures shown in the grid. Example: monthly totals of 200 and -50
        ' show only 200 in the grid, while lblTotal shows 150 formatted by FormatNumber with two
        ' decimals.
        If dblTotal12 > 0 Then Me.dgvTotales.Rows.Item(0).Cells.Item(MessageCatalog.GetString(7084)).Value = dblTotal12

        'Total general
        Me.lblTotal.Text = FormatNumber(dblTotal1 + dblTotal2 + dblTotal3 + dblTotal4 + dblTotal5 + dblTotal6 + dblTotal7 + dblTotal8 + dblTotal9 + dblTotal10 + dblTotal11 + dblTotal12, 2)

    End Sub


End Class
