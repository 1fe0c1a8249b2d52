' Builds a statistics report by loading a DataTable through an OleDbDataAdapter, adding one row
' per sale line, per detail line when IncludeAll is set, and per return line, then inserting the
' new rows in one Update call. The same pass keeps running totals: sales, three group totals,
' cost, units, excluded amounts and a document count. Opening, refund, deposit, withdrawal and
' same-day amounts come from separate single-value queries. Every SQL text is assembled from
' Strings2.Lookup fragments, the two dates formatted with _dateFormat, and the escaped search
' text. After the Update, each total and a derived balance is written through
' WriteDatabase.GrabacionBD, so the order is: fill the table, add the rows, update, then write the
' summary.
Imports System.Data.OleDb
Imports Helpers

Partial Public Class Listados_Estadisticas

#Region "Estadisticas"

    ''' <summary>
    ''' Runs the whole report in one pass. The table, the running totals and lastId are locals, so
    ''' each call starts from zero. The instance state it reads (dates, filters, IncludeAll,
    ''' IncludeDetails, impuestoincluido) must be set before the call.
    ''' </summary>
    Private Sub BuildStatisticsReport()

        Dim adapter As OleDbDataAdapter
        ' Set only when the range is a single day; otherwise it stays 0 in both the summary and
        ' the balance.
        Dim openingAmount As Double = 0
        Dim builder As OleDbCommandBuilder
        Dim costTotal As Double = 0
        Dim withdrawalsTotal As Double = 0
        ' Amounts of lines that pass the type-2 test at the top of each sales loop. They are left
        ' out of the rows but added into the balance.
        Dim excludedTotal As Double = 0
        Dim unitsTotal As Double = 0
        ' Counts documents across the two sales queries (on an id change) and the IncludeAll
        ' header query (on every header). Return headers are not counted.
        Dim documentCount As Long = 0
        Dim reader As DataTableReader
        Dim linesReader As DataTableReader
        ' Filled only for single-day ranges and subtracted in the balance.
        Dim sameDayTotal As Double = 0
        Dim sql As String = ""
        Dim balance As Double
        Dim table As DataTable
        ' Previous document id. The first two loops compare against it to decide when a new
        ' document starts.
        Dim lastId As Long
        Dim depositsTotal As Double = 0
        Dim refundsTotal As Double = 0
        Dim groupTotalB As Double = 0
        Dim groupTotalC As Double = 0
        Dim groupTotalA As Double = 0
        Dim salesTotal As Double = 0
        ' Doubles single quotes so the filter can sit inside SQL string literals; for example
        ' O'Brien becomes O''Brien. The raw SearchFilter is still used for the row label and for
        ' the sections report.
        Dim searchText As String = Replace(SearchFilter, "'", "''")

        ' Runs a fixed write statement before any row is built, so whatever it changes happens
        ' before this call's inserts.
        WriteDatabase.GrabacionBD(Strings2.Lookup(49015))

        Dim sectionsReport As Listados_Caja_Ventas_Tpv.Listados_Estadisticas
        ' The sections report runs only when ComputeLostClients is set and the start date is not
        ' after MaxDate. CrearListadoVentasXSecciones is called only if the constructed object
        ' reports continuar.
        If ComputeLostClients Then
            If _startDate <= MaxDate Then
                sectionsReport = New Listados_Caja_Ventas_Tpv.Listados_Estadisticas(ReportConnection, _oleDbConnection, CodeFilter, ExtraFilter, IncludeDetails, _startDate, _endDate, IncludeAll, SearchFilter, -1)
                If sectionsReport.continuar Then sectionsReport.CrearListadoVentasXSecciones()
            End If
        End If

        table = New DataTable
        ' The command builder derives the insert command from the adapter's select text. Fill
        ' loads the current rows and the schema, and those loaded rows stay Unchanged. Only rows
        ' added below are inserted by the Update at the end.
        adapter = New OleDbDataAdapter(Strings2.Lookup(30611), _oleDbConnection)
        builder = New OleDbCommandBuilder(adapter)
        ' Passing True makes the builder name its parameters after the columns rather than
        ' numbering them positionally.
        adapter.InsertCommand = builder.GetInsertCommand(True)
        adapter.Fill(table)

        ' The opening amount is queried only when both dates are equal. If the query returns no
        ' row, it stays 0.
        If _startDate = _endDate Then
            sql = Strings2.Lookup(49056) & Format(_startDate, _dateFormat) & Strings2.Lookup(31481)
            If SearchFilter <> "" Then sql = sql & Strings2.Lookup(49480) & searchText & Strings2.Lookup(31543)
            reader = QueryDatabase.ConsultaBD_DataTableReader(sql)
            If reader.Read() Then openingAmount = reader(Strings2.Lookup(40618))
        End If

        ' Counting relies on rows of the same document arriving next to each other. A first
        ' document whose id is 0 would not be counted.
        lastId = 0

        'Ventas
        sql = Strings2.Lookup(49543)
        ' This fragment is appended when ExtraFilter contains either of two lookup strings. The
        ' same test later switches the cost calculation to CostFactorBySeries, which reads an
        ' extra column from the row.
        If ExtraFilter.Contains(Strings2.Lookup(50529)) Or ExtraFilter.Contains(Strings2.Lookup(50550)) Then sql &= Strings2.Lookup(50569)

        Dim salesRow As DataRow
        Dim seriesText As String
        Dim secondRow As DataRow
        Dim secondSeriesText As String
        Dim detailRow As DataRow
        Dim returnSeries As String
        Dim returnRow As DataRow

        ' Restricts the query to the range from _startDate to _endDate, with both dates written as
        ' text in _dateFormat.
        sql = sql & Strings2.Lookup(50642) & Format(_startDate, _dateFormat) & Strings2.Lookup(31466) & Format(_endDate, _dateFormat) & Strings2.Lookup(40069)
        If SearchFilter <> "" Then
            ' The escaped search text is placed in three separate conditions of the query.
            sql = sql & Strings2.Lookup(41052) & searchText & Strings2.Lookup(51272) & searchText & Strings2.Lookup(51333) & searchText & Strings2.Lookup(31543)
        End If
        sql &= Strings2.Lookup(51392)

        reader = QueryDatabase.ConsultaBD_DataTableReader(sql)
        While reader.Read()
            ' A new document is counted each time the id differs from the previous row's. For ids
            ' 7, 7, 8 that gives two documents.
            If lastId <> reader(Strings2.Lookup(44879)) Then
                lastId = reader(Strings2.Lookup(44879))
                documentCount += 1
            End If

            ' A line whose compared column is 2 and whose series equals this lookup value gets no
            ' row; its amount is only added to excludedTotal. With the two amounts 30 and 20,
            ' excludedTotal grows by 50.
            If reader(Strings2.Lookup(51459)) = 2 And reader(Strings2.Lookup(47097)) = Strings2.Lookup(51472) Then
                excludedTotal += reader(Strings2.Lookup(38615))
            Else
                salesRow = table.NewRow()
                salesRow(Strings2.Lookup(51475)) = ReportTitle
                salesRow(Strings2.Lookup(51490)) = espacio
                If IncludeDetails Then salesRow(Strings2.Lookup(51505)) = Strings2.Lookup(51520) & SearchFilter
                salesRow(Strings2.Lookup(1361)) = _startDate
                salesRow(Strings2.Lookup(32521)) = _endDate
                salesRow(Strings2.Lookup(38358)) = reader(Strings2.Lookup(38371))
                ' The same reader column fills two table columns.
                salesRow(Strings2.Lookup(35984)) = reader(Strings2.Lookup(45064))
                salesRow(Strings2.Lookup(51539)) = reader(Strings2.Lookup(45064))
                salesRow(Strings2.Lookup(51554)) = reader(Strings2.Lookup(32344))
                salesRow(Strings2.Lookup(44917)) = reader(Strings2.Lookup(38537))
                salesRow(Strings2.Lookup(51567)) = reader(Strings2.Lookup(38459))
                salesRow(Strings2.Lookup(51580)) = reader(Strings2.Lookup(51593))

                ' A DBNull series becomes an empty string, and an empty series leaves the
                ' type-name column unset in the row. One series is matched case-insensitively and
                ' gets a fixed name. Any other series is named by ConnectionCheck.DocumentTypeName
                ' from the type and series.
                seriesText = IIf(IsDBNull(reader(Strings2.Lookup(47097))), "", reader(Strings2.Lookup(47097)))
                If seriesText.Length > 0 Then
                    If seriesText.ToUpper() = Strings2.Lookup(51618) Then
                        salesRow(Strings2.Lookup(36080)) = Strings2.Lookup(51623)
                    Else
                        salesRow(Strings2.Lookup(36080)) = ConnectionCheck.DocumentTypeName(QueryDatabase, reader(Strings2.Lookup(51459)), reader(Strings2.Lookup(47097)))
                    End If
                End If

                ' With tax included, net is the amount minus both tax columns. For an amount of
                ' 121 and taxes of 21 and 0, net is 100 and tax is 21. Without tax included, net
                ' is the amount unchanged. Either way the tax column is the sum of the two tax
                ' values.
                If impuestoincluido Then
                    salesRow(Strings2.Lookup(36028)) = reader(Strings2.Lookup(38615)) - (reader(Strings2.Lookup(51652)) + reader(Strings2.Lookup(51669)))
                    salesRow(Strings2.Lookup(38647)) = reader(Strings2.Lookup(51652)) + reader(Strings2.Lookup(51669))
                Else
                    salesRow(Strings2.Lookup(36028)) = reader(Strings2.Lookup(38615))
                    salesRow(Strings2.Lookup(38647)) = reader(Strings2.Lookup(51652)) + reader(Strings2.Lookup(51669))
                End If

                ' Totals are chosen by series. Sales-type series add to salesTotal unless the type
                ' is 2 or the status is 4, but units are still added when the status is 4. The
                ' 47118 series adds to groupTotalA and to costTotal. Two more series sets feed
                ' groupTotalB and groupTotalC.
                Select Case reader(Strings2.Lookup(47097))
                    Case Strings2.Lookup(51472), Strings2.Lookup(51690), Strings2.Lookup(51693)
                        If reader(Strings2.Lookup(51459)) <> 2 Then
                            If reader(Strings2.Lookup(51698)) <> 4 Then salesTotal += reader(Strings2.Lookup(38615))
                            unitsTotal += 1 * reader(Strings2.Lookup(38507))
                        End If
                    Case Strings2.Lookup(47118)
                        If reader(Strings2.Lookup(51698)) <> 4 Then groupTotalA += reader(Strings2.Lookup(38615))
                        If ExtraFilter.Contains(Strings2.Lookup(50529)) Or ExtraFilter.Contains(Strings2.Lookup(50550)) Then
                            ' Cost is the factor for the line's type (and series, with a default
                            ' when that column is DBNull) times the quantity. A factor of 2.5 and
                            ' a quantity of 4 adds 10. This is added even when the status is 4.
                            costTotal += ConnectionCheck.CostFactorBySeries(QueryDatabase, reader(Strings2.Lookup(51459)), IIf(IsDBNull(reader(Strings2.Lookup(51707))), Strings2.Lookup(51742), reader(Strings2.Lookup(51707)))) * reader(Strings2.Lookup(38507))
                        Else
                            costTotal += ConnectionCheck.CostFactor(QueryDatabase, reader(Strings2.Lookup(51459))) * reader(Strings2.Lookup(38507))
                        End If
                    Case Strings2.Lookup(51747), Strings2.Lookup(51750), Strings2.Lookup(51755)
                        If reader(Strings2.Lookup(51698)) <> 4 Then groupTotalB += reader(Strings2.Lookup(38615))
                    Case Strings2.Lookup(51762)
                        If reader(Strings2.Lookup(51698)) <> 4 Then groupTotalC += reader(Strings2.Lookup(38615))
                End Select

                ' Sets the pair of display columns for each series: the first pair for the listed
                ' series, the second pair for the 51690/51750 series. Any other series leaves both
                ' columns DBNull. Some series also get their description rebuilt with a quantity
                ' or text prefix.
                Select Case reader(Strings2.Lookup(47097))
                    Case Strings2.Lookup(47118), Strings2.Lookup(51747), Strings2.Lookup(51472), Strings2.Lookup(51693), Strings2.Lookup(51755), Strings2.Lookup(51771), Strings2.Lookup(51762), Strings2.Lookup(51782)
                        salesRow(Strings2.Lookup(32461)) = Strings2.Lookup(51789)
                        salesRow(Strings2.Lookup(32489)) = Strings2.Lookup(51792)
                        If reader(Strings2.Lookup(47097)) = Strings2.Lookup(51693) Or reader(Strings2.Lookup(47097)) = Strings2.Lookup(51755) Then salesRow(Strings2.Lookup(44917)) = reader(Strings2.Lookup(38507)) & Strings2.Lookup(51825) & Strings2.Lookup(51832) & reader(Strings2.Lookup(38537))
                        If reader(Strings2.Lookup(47097)) = Strings2.Lookup(51771) Then salesRow(Strings2.Lookup(44917)) = reader(Strings2.Lookup(38507)) & Strings2.Lookup(51825) & Strings2.Lookup(51855) & reader(Strings2.Lookup(38537))
                        If reader(Strings2.Lookup(47097)) = Strings2.Lookup(51762) Then salesRow(Strings2.Lookup(44917)) = Strings2.Lookup(51886) & reader(Strings2.Lookup(38537))
                        If reader(Strings2.Lookup(47097)) = Strings2.Lookup(51782) Then salesRow(Strings2.Lookup(44917)) = Strings2.Lookup(51909) & reader(Strings2.Lookup(38537))
                    Case Strings2.Lookup(51690), Strings2.Lookup(51750)
                        salesRow(Strings2.Lookup(32461)) = Strings2.Lookup(51952)
                        salesRow(Strings2.Lookup(32489)) = Strings2.Lookup(51955)
                        ' For these series the description starts with a name that
                        ' ConnectionCheck.ReferenceName finds from the same column copied into the
                        ' row above.
                        salesRow(Strings2.Lookup(44917)) = ConnectionCheck.ReferenceName(QueryDatabase, reader(Strings2.Lookup(45064))) & Strings2.Lookup(51986) & reader(Strings2.Lookup(38537))
                End Select

                ' Runs after the series-specific descriptions, so for status 4 its prefix always
                ' wins. Net and tax are set to zero here; sales and group totals already skipped
                ' these lines, but units and cost did not.
                If reader(Strings2.Lookup(51698)) = 4 Then
                    salesRow(Strings2.Lookup(44917)) = Strings2.Lookup(51999) & reader(Strings2.Lookup(38537))
                    salesRow(Strings2.Lookup(36028)) = 0
                    salesRow(Strings2.Lookup(38647)) = 0
                End If

                ' Rows added with Rows.Add are marked Added, and the Update call inserts exactly
                ' these rows.
                table.Rows.Add(salesRow)
            End If
        End While

        ' The second sales query is handled row for row like the first; only its SQL fragments
        ' differ. Any change to how rows are built or totals kept must be made in both loops.
        sql = Strings2.Lookup(52030)
        If ExtraFilter.Contains(Strings2.Lookup(50529)) Or ExtraFilter.Contains(Strings2.Lookup(50550)) Then sql &= Strings2.Lookup(53068)

        sql = sql & Strings2.Lookup(53145) & Format(_startDate, _dateFormat) & Strings2.Lookup(31466) & Format(_endDate, _dateFormat) & Strings2.Lookup(40069)
        If SearchFilter <> "" Then
            sql = sql & Strings2.Lookup(41676) & searchText & Strings2.Lookup(51272) & searchText & Strings2.Lookup(51333) & searchText & Strings2.Lookup(31543)
        End If
        sql &= Strings2.Lookup(53807)

        reader = QueryDatabase.ConsultaBD_DataTableReader(sql)
        While reader.Read()
            ' lastId is not reset after the first loop. If this query starts with the same id the
            ' first one ended on, that document is not counted a second time.
            If lastId <> reader(Strings2.Lookup(44879)) Then
                lastId = reader(Strings2.Lookup(44879))
                documentCount += 1
            End If

            If reader(Strings2.Lookup(51459)) = 2 And reader(Strings2.Lookup(47097)) = Strings2.Lookup(51472) Then
                excludedTotal += reader(Strings2.Lookup(38615))
            Else
                secondRow = table.NewRow()
                secondRow(Strings2.Lookup(51475)) = ReportTitle
                secondRow(Strings2.Lookup(51490)) = espacio
                If IncludeDetails Then secondRow(Strings2.Lookup(51505)) = Strings2.Lookup(51520) & SearchFilter
                secondRow(Strings2.Lookup(1361)) = _startDate
                secondRow(Strings2.Lookup(32521)) = _endDate
                secondRow(Strings2.Lookup(38358)) = reader(Strings2.Lookup(38371))
                secondRow(Strings2.Lookup(35984)) = reader(Strings2.Lookup(45064))
                secondRow(Strings2.Lookup(51539)) = reader(Strings2.Lookup(45064))
                secondRow(Strings2.Lookup(51554)) = reader(Strings2.Lookup(32344))
                secondRow(Strings2.Lookup(44917)) = reader(Strings2.Lookup(38537))
                secondRow(Strings2.Lookup(51567)) = reader(Strings2.Lookup(38459))
                secondRow(Strings2.Lookup(51580)) = reader(Strings2.Lookup(51593))

                secondSeriesText = IIf(IsDBNull(reader(Strings2.Lookup(47097))), "", reader(Strings2.Lookup(47097)))
                If secondSeriesText.Length > 0 Then
                    If secondSeriesText.ToUpper() = Strings2.Lookup(51618) Then
                        secondRow(Strings2.Lookup(36080)) = Strings2.Lookup(51623)
                    Else
                        secondRow(Strings2.Lookup(36080)) = ConnectionCheck.DocumentTypeName(QueryDatabase, reader(Strings2.Lookup(51459)), reader(Strings2.Lookup(47097)))
                    End If
                End If

                If impuestoincluido Then
                    secondRow(Strings2.Lookup(36028)) = reader(Strings2.Lookup(38615)) - (reader(Strings2.Lookup(51652)) + reader(Strings2.Lookup(51669)))
                    secondRow(Strings2.Lookup(38647)) = reader(Strings2.Lookup(51652)) + reader(Strings2.Lookup(51669))
                Else
                    secondRow(Strings2.Lookup(36028)) = reader(Strings2.Lookup(38615))
                    secondRow(Strings2.Lookup(38647)) = reader(Strings2.Lookup(51652)) + reader(Strings2.Lookup(51669))
                End If

                Select Case reader(Strings2.Lookup(47097))
                    Case Strings2.Lookup(51472), Strings2.Lookup(51690), Strings2.Lookup(51693)
                        If reader(Strings2.Lookup(51459)) <> 2 Then
                            If reader(Strings2.Lookup(51698)) <> 4 Then salesTotal += reader(Strings2.Lookup(38615))
                            unitsTotal += 1 * reader(Strings2.Lookup(38507))
                        End If
                    Case Strings2.Lookup(47118)
                        If reader(Strings2.Lookup(51698)) <> 4 Then groupTotalA += reader(Strings2.Lookup(38615))
                        If ExtraFilter.Contains(Strings2.Lookup(50529)) Or ExtraFilter.Contains(Strings2.Lookup(50550)) Then
                            costTotal += ConnectionCheck.CostFactorBySeries(QueryDatabase, reader(Strings2.Lookup(51459)), IIf(IsDBNull(reader(Strings2.Lookup(51707))), Strings2.Lookup(51742), reader(Strings2.Lookup(51707)))) * reader(Strings2.Lookup(38507))
                        Else
                            costTotal += ConnectionCheck.CostFactor(QueryDatabase, reader(Strings2.Lookup(51459))) * reader(Strings2.Lookup(38507))
                        End If
                    Case Strings2.Lookup(51747), Strings2.Lookup(51750), Strings2.Lookup(51755)
                        If reader(Strings2.Lookup(51698)) <> 4 Then groupTotalB += reader(Strings2.Lookup(38615))
                    Case Strings2.Lookup(51762)
                        If reader(Strings2.Lookup(51698)) <> 4 Then groupTotalC += reader(Strings2.Lookup(38615))
                End Select

                Select Case reader(Strings2.Lookup(47097))
                    Case Strings2.Lookup(47118), Strings2.Lookup(51747), Strings2.Lookup(51472), Strings2.Lookup(51693), Strings2.Lookup(51755), Strings2.Lookup(51771), Strings2.Lookup(51762), Strings2.Lookup(51782)
                        secondRow(Strings2.Lookup(32461)) = Strings2.Lookup(51789)
                        secondRow(Strings2.Lookup(32489)) = Strings2.Lookup(51792)
                        If reader(Strings2.Lookup(47097)) = Strings2.Lookup(51693) Or reader(Strings2.Lookup(47097)) = Strings2.Lookup(51755) Then secondRow(Strings2.Lookup(44917)) = reader(Strings2.Lookup(38507)) & Strings2.Lookup(51825) & Strings2.Lookup(51832) & reader(Strings2.Lookup(38537))
                        If reader(Strings2.Lookup(47097)) = Strings2.Lookup(51771) Then secondRow(Strings2.Lookup(44917)) = reader(Strings2.Lookup(38507)) & Strings2.Lookup(51825) & Strings2.Lookup(51855) & reader(Strings2.Lookup(38537))
                        If reader(Strings2.Lookup(47097)) = Strings2.Lookup(51762) Then secondRow(Strings2.Lookup(44917)) = Strings2.Lookup(51886) & reader(Strings2.Lookup(38537))
                        If reader(Strings2.Lookup(47097)) = Strings2.Lookup(51782) Then secondRow(Strings2.Lookup(44917)) = Strings2.Lookup(51909) & reader(Strings2.Lookup(38537))
                    Case Strings2.Lookup(51690), Strings2.Lookup(51750)
                        secondRow(Strings2.Lookup(32461)) = Strings2.Lookup(51952)
                        secondRow(Strings2.Lookup(32489)) = Strings2.Lookup(51955)
                        secondRow(Strings2.Lookup(44917)) = ConnectionCheck.ReferenceName(QueryDatabase, reader(Strings2.Lookup(45064))) & Strings2.Lookup(51986) & reader(Strings2.Lookup(38537))
                End Select

                If reader(Strings2.Lookup(51698)) = 4 Then
                    secondRow(Strings2.Lookup(44917)) = Strings2.Lookup(51999) & reader(Strings2.Lookup(38537))
                    secondRow(Strings2.Lookup(36028)) = 0
                    secondRow(Strings2.Lookup(38647)) = 0
                End If

                table.Rows.Add(secondRow)
            End If
        End While

        ' Runs one line query per header row. The status 4 checks below read the header, so they
        ' apply to every line of that document. Net and tax columns, totals and units all use each
        ' line's amounts.
        If IncludeAll Then
            ' The header query runs only when IncludeAll is set. Each header's lines are fetched
            ' with a second query, giving one query per header.
            sql = Strings2.Lookup(53878) & Format(_startDate, _dateFormat) & Strings2.Lookup(31466) & Format(_endDate, _dateFormat) & Strings2.Lookup(40069)
            If SearchFilter <> "" Then
                sql = sql & Strings2.Lookup(55134) & searchText & Strings2.Lookup(51272) & searchText & Strings2.Lookup(51333) & searchText & Strings2.Lookup(31543)
            End If
            sql &= Strings2.Lookup(55231)

            reader = QueryDatabase.ConsultaBD_DataTableReader(sql)
            While reader.Read()
                ' Every header row is counted here without the lastId check, on top of the
                ' documents already counted by the two sales loops.
                documentCount += 1
                ' The header id is appended to the line query as is; only the search text is
                ' escaped.
                sql = Strings2.Lookup(55322) & reader(Strings2.Lookup(44879))
                If SearchFilter <> "" Then sql = sql & Strings2.Lookup(55508) & searchText & Strings2.Lookup(31543)

                linesReader = QueryDatabase.ConsultaBD_DataTableReader(sql)
                While linesReader.Read()
                    If linesReader(Strings2.Lookup(51459)) = 2 And linesReader(Strings2.Lookup(47097)) = Strings2.Lookup(51472) Then
                        excludedTotal += linesReader(Strings2.Lookup(38615))
                    Else
                        detailRow = table.NewRow()
                        detailRow(Strings2.Lookup(51475)) = ReportTitle
                        detailRow(Strings2.Lookup(51490)) = espacio
                        If IncludeDetails Then detailRow(Strings2.Lookup(51505)) = Strings2.Lookup(51520) & SearchFilter
                        detailRow(Strings2.Lookup(1361)) = _startDate
                        detailRow(Strings2.Lookup(32521)) = _endDate
                        ' Client and reference fields come from the header reader, while
                        ' description, quantity and amounts come from the line reader.
                        detailRow(Strings2.Lookup(38358)) = reader(Strings2.Lookup(38371))
                        detailRow(Strings2.Lookup(35984)) = reader(Strings2.Lookup(45064))
                        detailRow(Strings2.Lookup(51539)) = reader(Strings2.Lookup(45064))
                        detailRow(Strings2.Lookup(51554)) = reader(Strings2.Lookup(32344))
                        detailRow(Strings2.Lookup(44917)) = linesReader(Strings2.Lookup(38537))
                        detailRow(Strings2.Lookup(51567)) = linesReader(Strings2.Lookup(38459))
                        detailRow(Strings2.Lookup(51580)) = reader(Strings2.Lookup(51593))
                        ' Unlike the sales loops, the type name is always looked up here, with no
                        ' empty-series or special-series case.
                        detailRow(Strings2.Lookup(36080)) = ConnectionCheck.DocumentTypeName(QueryDatabase, linesReader(Strings2.Lookup(51459)), linesReader(Strings2.Lookup(47097)))

                        If impuestoincluido Then
                            detailRow(Strings2.Lookup(36028)) = linesReader(Strings2.Lookup(38615)) - (linesReader(Strings2.Lookup(51652)) + linesReader(Strings2.Lookup(51669)))
                            detailRow(Strings2.Lookup(38647)) = linesReader(Strings2.Lookup(51652)) + linesReader(Strings2.Lookup(51669))
                        Else
                            detailRow(Strings2.Lookup(36028)) = linesReader(Strings2.Lookup(38615))
                            detailRow(Strings2.Lookup(38647)) = linesReader(Strings2.Lookup(51652)) + linesReader(Strings2.Lookup(51669))
                        End If

                        Select Case linesReader(Strings2.Lookup(47097))
                            Case Strings2.Lookup(51472), Strings2.Lookup(51690), Strings2.Lookup(51693)
                                If linesReader(Strings2.Lookup(51459)) <> 2 Then
                                    ' The status test reads the header, while the series and type
                                    ' tests read the line. So one header with status 4 excludes
                                    ' all of its lines from these totals.
                                    If reader(Strings2.Lookup(51698)) <> 4 Then salesTotal += linesReader(Strings2.Lookup(38615))
                                    unitsTotal += 1 * linesReader(Strings2.Lookup(38507))
                                End If
                            Case Strings2.Lookup(47118)
                                If reader(Strings2.Lookup(51698)) <> 4 Then groupTotalA += linesReader(Strings2.Lookup(38615))
                                If ExtraFilter.Contains(Strings2.Lookup(50529)) Or ExtraFilter.Contains(Strings2.Lookup(50550)) Then
                                    costTotal += ConnectionCheck.CostFactorBySeries(QueryDatabase, linesReader(Strings2.Lookup(51459)), IIf(IsDBNull(linesReader(Strings2.Lookup(51707))), Strings2.Lookup(51742), linesReader(Strings2.Lookup(51707)))) * linesReader(Strings2.Lookup(38507))
                                Else
                                    costTotal += ConnectionCheck.CostFactor(QueryDatabase, linesReader(Strings2.Lookup(51459))) * linesReader(Strings2.Lookup(38507))
                                End If
                            Case Strings2.Lookup(51747), Strings2.Lookup(51750), Strings2.Lookup(51755)
                                If reader(Strings2.Lookup(51698)) <> 4 Then groupTotalB += linesReader(Strings2.Lookup(38615))
                            Case Strings2.Lookup(51762)
                                If reader(Strings2.Lookup(51698)) <> 4 Then groupTotalC += linesReader(Strings2.Lookup(38615))
                        End Select

                        ' This select only rewrites the description. The display columns are set
                        ' to one fixed pair after it, whatever the series.
                        Select Case linesReader(Strings2.Lookup(47097))
                            Case Strings2.Lookup(47118), Strings2.Lookup(51747), Strings2.Lookup(51472), Strings2.Lookup(51693), Strings2.Lookup(51755), Strings2.Lookup(51771), Strings2.Lookup(51762), Strings2.Lookup(51782)
                                If linesReader(Strings2.Lookup(47097)) = Strings2.Lookup(51693) Or linesReader(Strings2.Lookup(47097)) = Strings2.Lookup(51755) Then detailRow(Strings2.Lookup(44917)) = linesReader(Strings2.Lookup(38507)) & Strings2.Lookup(51825) & Strings2.Lookup(51832) & linesReader(Strings2.Lookup(38537))
                                If linesReader(Strings2.Lookup(47097)) = Strings2.Lookup(51771) Then detailRow(Strings2.Lookup(44917)) = linesReader(Strings2.Lookup(38507)) & Strings2.Lookup(51825) & Strings2.Lookup(51855) & linesReader(Strings2.Lookup(38537))
                                If linesReader(Strings2.Lookup(47097)) = Strings2.Lookup(51762) Then detailRow(Strings2.Lookup(44917)) = Strings2.Lookup(51886) & linesReader(Strings2.Lookup(38537))
                                If linesReader(Strings2.Lookup(47097)) = Strings2.Lookup(51782) Then detailRow(Strings2.Lookup(44917)) = Strings2.Lookup(51909) & linesReader(Strings2.Lookup(38537))
                            Case Strings2.Lookup(51690), Strings2.Lookup(51750)
                                detailRow(Strings2.Lookup(44917)) = ConnectionCheck.ReferenceName(QueryDatabase, reader(Strings2.Lookup(45064))) & Strings2.Lookup(51986) & linesReader(Strings2.Lookup(38537))
                        End Select

                        If reader(Strings2.Lookup(51698)) = 4 Then
                            detailRow(Strings2.Lookup(44917)) = Strings2.Lookup(51999) & linesReader(Strings2.Lookup(38537))
                            detailRow(Strings2.Lookup(36028)) = 0
                            detailRow(Strings2.Lookup(38647)) = 0
                        End If

                        ' Every IncludeAll detail row gets this pair, so these rows never take the
                        ' series-based pairs used in the sales loops.
                        detailRow(Strings2.Lookup(32461)) = Strings2.Lookup(55603)
                        detailRow(Strings2.Lookup(32489)) = Strings2.Lookup(55606)
                        table.Rows.Add(detailRow)
                    End If
                End While
            End While
        End If

        ' Refund total over the date range. A DBNull sum becomes 0, and if no row comes back the
        ' value stays 0.
        sql = Strings2.Lookup(55647) & Format(_startDate, _dateFormat) & Strings2.Lookup(31466) & Format(_endDate, _dateFormat) & Strings2.Lookup(56041)
        If SearchFilter <> "" Then
            ' Here the search text appears in two conditions, not three.
            sql = sql & Strings2.Lookup(56108) & searchText & Strings2.Lookup(56185) & searchText & Strings2.Lookup(31543)
        End If
        reader = QueryDatabase.ConsultaBD_DataTableReader(sql)
        If reader.Read() Then refundsTotal = IIf(IsDBNull(reader(Strings2.Lookup(56260))), 0, reader(Strings2.Lookup(56260)))

        ' Deposit total over the range, handled the same way for DBNull and empty results.
        sql = Strings2.Lookup(56281) & Format(_startDate, _dateFormat) & Strings2.Lookup(31466) & Format(_endDate, _dateFormat) & Strings2.Lookup(31481)
        If SearchFilter <> "" Then sql = sql & Strings2.Lookup(56421) & searchText & Strings2.Lookup(31543)
        reader = QueryDatabase.ConsultaBD_DataTableReader(sql)
        If reader.Read() Then depositsTotal = IIf(IsDBNull(reader(Strings2.Lookup(56484))), 0, reader(Strings2.Lookup(56484)))

        'Devoluciones
        sql = Strings2.Lookup(56495) & Format(_startDate, _dateFormat) & Strings2.Lookup(31466) & Format(_endDate, _dateFormat) & Strings2.Lookup(31481)
        ' The search conditions are placed in a different order (51333 before 51272) than in the
        ' sales queries.
        If SearchFilter <> "" Then
            sql = sql & Strings2.Lookup(42081) & searchText & Strings2.Lookup(51333) & searchText & Strings2.Lookup(51272) & searchText & Strings2.Lookup(31543)
        End If
        sql &= Strings2.Lookup(57495)

        reader = QueryDatabase.ConsultaBD_DataTableReader(sql)
        While reader.Read()
            ' A DBNull series is replaced by the default lookup value, so returns without a series
            ' take the same sign branch as that default series.
            returnSeries = IIf(IsDBNull(reader(Strings2.Lookup(57528))), Strings2.Lookup(57567), reader(Strings2.Lookup(57528)))
            ' Lines are fetched per return header by its id. Return headers do not add to
            ' documentCount, and return lines are never checked for exclusion.
            sql = Strings2.Lookup(57572) & reader(Strings2.Lookup(44879))
            If SearchFilter <> "" Then sql = sql & Strings2.Lookup(57697) & searchText & Strings2.Lookup(31543)

            linesReader = QueryDatabase.ConsultaBD_DataTableReader(sql)
            While linesReader.Read()
                returnRow = table.NewRow()
                returnRow(Strings2.Lookup(51475)) = ReportTitle
                returnRow(Strings2.Lookup(51490)) = espacio
                If IncludeDetails Then returnRow(Strings2.Lookup(51505)) = Strings2.Lookup(51520) & SearchFilter
                returnRow(Strings2.Lookup(1361)) = _startDate
                returnRow(Strings2.Lookup(32521)) = _endDate
                returnRow(Strings2.Lookup(38358)) = reader(Strings2.Lookup(38371))
                returnRow(Strings2.Lookup(35984)) = reader(Strings2.Lookup(45064))
                ' The reference shown for a return joins two header columns with a separator.
                returnRow(Strings2.Lookup(51539)) = reader(Strings2.Lookup(45064)) & Strings2.Lookup(57762) & reader(Strings2.Lookup(38392))
                returnRow(Strings2.Lookup(51554)) = reader(Strings2.Lookup(47055))
                returnRow(Strings2.Lookup(44917)) = Strings2.Lookup(57769) & linesReader(Strings2.Lookup(38537))
                returnRow(Strings2.Lookup(51567)) = linesReader(Strings2.Lookup(38459))
                returnRow(Strings2.Lookup(51580)) = reader(Strings2.Lookup(51593))
                returnRow(Strings2.Lookup(36080)) = ConnectionCheck.DocumentTypeName(QueryDatabase, linesReader(Strings2.Lookup(51459)), linesReader(Strings2.Lookup(47097)))

                ' Sign of return amounts. For the default series, a positive amount keeps its
                ' sign: 121 with tax 21 gives net 100 and tax 21. A non-positive amount of -121
                ' with tax 21 gives net -121 + 21 = -100 and tax -21. For other series the result
                ' is negated: 121 with tax 21 gives net -100 and tax -21. A DBNull second tax
                ' counts as 0 in every branch.
                If impuestoincluido Then
                    If returnSeries = Strings2.Lookup(57567) Then
                        If linesReader(Strings2.Lookup(38615)) > 0 Then
                            returnRow(Strings2.Lookup(36028)) = linesReader(Strings2.Lookup(38615)) - (linesReader(Strings2.Lookup(51652)) + IIf(IsDBNull(linesReader(Strings2.Lookup(51669))), 0, linesReader(Strings2.Lookup(51669))))
                            returnRow(Strings2.Lookup(38647)) = linesReader(Strings2.Lookup(51652)) + IIf(IsDBNull(linesReader(Strings2.Lookup(51669))), 0, linesReader(Strings2.Lookup(51669)))
                        Else
                            returnRow(Strings2.Lookup(36028)) = linesReader(Strings2.Lookup(38615)) + (linesReader(Strings2.Lookup(51652)) + IIf(IsDBNull(linesReader(Strings2.Lookup(51669))), 0, linesReader(Strings2.Lookup(51669))))
                            returnRow(Strings2.Lookup(38647)) = -linesReader(Strings2.Lookup(51652)) - IIf(IsDBNull(linesReader(Strings2.Lookup(51669))), 0, linesReader(Strings2.Lookup(51669)))
                        End If
                    Else
                        returnRow(Strings2.Lookup(36028)) = -(linesReader(Strings2.Lookup(38615)) - (linesReader(Strings2.Lookup(51652)) + IIf(IsDBNull(linesReader(Strings2.Lookup(51669))), 0, linesReader(Strings2.Lookup(51669)))))
                        returnRow(Strings2.Lookup(38647)) = -(linesReader(Strings2.Lookup(51652)) + IIf(IsDBNull(linesReader(Strings2.Lookup(51669))), 0, linesReader(Strings2.Lookup(51669))))
                    End If
                Else
                    ' Without tax included, net is the amount for the default series and the
                    ' negated amount for others. The tax sign follows the same rule as in the
                    ' tax-included branch.
                    If returnSeries = Strings2.Lookup(57567) Then
                        If linesReader(Strings2.Lookup(38615)) > 0 Then
                            returnRow(Strings2.Lookup(36028)) = linesReader(Strings2.Lookup(38615))
                            returnRow(Strings2.Lookup(38647)) = linesReader(Strings2.Lookup(51652)) + IIf(IsDBNull(linesReader(Strings2.Lookup(51669))), 0, linesReader(Strings2.Lookup(51669)))
                        Else
                            returnRow(Strings2.Lookup(36028)) = linesReader(Strings2.Lookup(38615))
                            returnRow(Strings2.Lookup(38647)) = -linesReader(Strings2.Lookup(51652)) - IIf(IsDBNull(linesReader(Strings2.Lookup(51669))), 0, linesReader(Strings2.Lookup(51669)))
                        End If
                    Else
                        returnRow(Strings2.Lookup(36028)) = -linesReader(Strings2.Lookup(38615))
                        returnRow(Strings2.Lookup(38647)) = -linesReader(Strings2.Lookup(51652)) - IIf(IsDBNull(linesReader(Strings2.Lookup(51669))), 0, linesReader(Strings2.Lookup(51669)))
                    End If
                End If

                ' Returns take amounts back out of the totals. salesTotal and units are reduced
                ' with no status or type check, while the groupTotalA reduction still skips
                ' headers with status 4.
                If linesReader(Strings2.Lookup(47097)) = Strings2.Lookup(51472) Or linesReader(Strings2.Lookup(47097)) = Strings2.Lookup(51690) Or linesReader(Strings2.Lookup(47097)) = Strings2.Lookup(51693) Then
                    salesTotal -= linesReader(Strings2.Lookup(38615))
                    unitsTotal -= 1 * linesReader(Strings2.Lookup(38507))
                End If

                If linesReader(Strings2.Lookup(47097)) = Strings2.Lookup(47118) Then
                    If reader(Strings2.Lookup(51698)) <> 4 Then groupTotalA -= linesReader(Strings2.Lookup(38615))
                    If ExtraFilter.Contains(Strings2.Lookup(50529)) Or ExtraFilter.Contains(Strings2.Lookup(50550)) Then
                        ' The cost of returned lines is taken off with the same factor rule used
                        ' when it was added.
                        costTotal -= ConnectionCheck.CostFactorBySeries(QueryDatabase, linesReader(Strings2.Lookup(51459)), IIf(IsDBNull(linesReader(Strings2.Lookup(51707))), Strings2.Lookup(51742), linesReader(Strings2.Lookup(51707)))) * linesReader(Strings2.Lookup(38507))
                    Else
                        costTotal -= ConnectionCheck.CostFactor(QueryDatabase, linesReader(Strings2.Lookup(51459))) * linesReader(Strings2.Lookup(38507))
                    End If
                End If

                If linesReader(Strings2.Lookup(47097)) = Strings2.Lookup(51747) Or linesReader(Strings2.Lookup(47097)) = Strings2.Lookup(51750) Or linesReader(Strings2.Lookup(47097)) = Strings2.Lookup(51755) Then groupTotalB -= linesReader(Strings2.Lookup(38615))
                ' The groupTotalC reduction compares the series against lookup entry 57784.
                If linesReader(Strings2.Lookup(47097)) = Strings2.Lookup(57784) Then groupTotalC -= linesReader(Strings2.Lookup(38615))

                ' All return rows get one fixed pair of display columns.
                returnRow(Strings2.Lookup(32461)) = Strings2.Lookup(57789)
                returnRow(Strings2.Lookup(32489)) = Strings2.Lookup(57792)
                table.Rows.Add(returnRow)
            End While
        End While

        ' Withdrawal total over the range. It reads the same result column as the deposit and
        ' same-day queries, and DBNull becomes 0.
        sql = Strings2.Lookup(57835) & Format(_startDate, _dateFormat) & Strings2.Lookup(31466) & Format(_endDate, _dateFormat) & Strings2.Lookup(40069)
        If SearchFilter <> "" Then sql = sql & Strings2.Lookup(57967) & searchText & Strings2.Lookup(31543)
        reader = QueryDatabase.ConsultaBD_DataTableReader(sql)
        If reader.Read() Then withdrawalsTotal = IIf(IsDBNull(reader(Strings2.Lookup(56484))), 0, reader(Strings2.Lookup(56484)))

        ' The same-day amount is queried only for a single-day range and is subtracted in the
        ' balance.
        If _startDate = _endDate Then
            sql = Strings2.Lookup(58024) & Format(_startDate, _dateFormat) & Strings2.Lookup(40069)
            If SearchFilter <> "" Then sql = sql & Strings2.Lookup(58151) & searchText & Strings2.Lookup(31543)
            reader = QueryDatabase.ConsultaBD_DataTableReader(sql)
            If reader.Read() Then sameDayTotal = IIf(IsDBNull(reader(Strings2.Lookup(56484))), 0, reader(Strings2.Lookup(56484)))
        End If

        ' Inserts every Added row through the builder's insert command. If this throws, none of
        ' the summary writes below run.
        adapter.Update(table)

        ' groupTotalB and groupTotalC are folded into salesTotal before it is written; groupTotalA
        ' stays separate. Sales of 500, B of 120 and C of 30 write 650.
        salesTotal = salesTotal + groupTotalB + groupTotalC

        ' Each number is turned into text, has one lookup string replaced by another, and is
        ' appended to its statement. The statement text therefore depends on how the current
        ' culture formats that number.
        WriteDatabase.GrabacionBD(Strings2.Lookup(58214) & Replace(salesTotal, Strings2.Lookup(33744), Strings2.Lookup(36152)))
        WriteDatabase.GrabacionBD(Strings2.Lookup(58281) & Replace(groupTotalA, Strings2.Lookup(33744), Strings2.Lookup(36152)))
        WriteDatabase.GrabacionBD(Strings2.Lookup(58348) & Replace(costTotal, Strings2.Lookup(33744), Strings2.Lookup(36152)))
        WriteDatabase.GrabacionBD(Strings2.Lookup(58411) & Replace(unitsTotal, Strings2.Lookup(33744), Strings2.Lookup(36152)))
        WriteDatabase.GrabacionBD(Strings2.Lookup(58474) & Replace(openingAmount, Strings2.Lookup(33744), Strings2.Lookup(36152)))
        ' The document count goes through the same text replacement even though it is a whole
        ' number.
        WriteDatabase.GrabacionBD(Strings2.Lookup(58539) & Replace(documentCount, Strings2.Lookup(33744), Strings2.Lookup(36152)))
        WriteDatabase.GrabacionBD(Strings2.Lookup(58604) & Replace(withdrawalsTotal, Strings2.Lookup(33744), Strings2.Lookup(36152)))
        WriteDatabase.GrabacionBD(Strings2.Lookup(58669) & Replace(refundsTotal, Strings2.Lookup(33744), Strings2.Lookup(36152)))
        ' A fixed statement with no value appended, written between the summary values and the
        ' balance details.
        WriteDatabase.GrabacionBD(Strings2.Lookup(58734))

        ' Sales totals do not enter the balance. Opening 200, excluded 50 and deposits 100, minus
        ' refunds 30, withdrawals 40 and same-day 10, gives 270.
        balance = -refundsTotal - withdrawalsTotal + openingAmount + excludedTotal - sameDayTotal + depositsTotal

        ' Each balance part is written only when it is greater than zero. Amounts added to the
        ' balance (excluded, deposits, opening) share prefix 58785, and amounts subtracted
        ' (refunds, withdrawals, same-day) share prefix 58937.
        If excludedTotal > 0 Then
            WriteDatabase.GrabacionBD(Strings2.Lookup(58785) & Replace(excludedTotal, Strings2.Lookup(33744), Strings2.Lookup(36152)) & Strings2.Lookup(58888))
        End If
        If refundsTotal > 0 Then WriteDatabase.GrabacionBD(Strings2.Lookup(58937) & Replace(refundsTotal, Strings2.Lookup(33744), Strings2.Lookup(36152)) & Strings2.Lookup(59042))
        If withdrawalsTotal > 0 Then WriteDatabase.GrabacionBD(Strings2.Lookup(58937) & Replace(withdrawalsTotal, Strings2.Lookup(33744), Strings2.Lookup(36152)) & Strings2.Lookup(59089))
        If depositsTotal > 0 Then WriteDatabase.GrabacionBD(Strings2.Lookup(58785) & Replace(depositsTotal, Strings2.Lookup(33744), Strings2.Lookup(36152)) & Strings2.Lookup(59128))
        If openingAmount > 0 Then
            WriteDatabase.GrabacionBD(Strings2.Lookup(58785) & Replace(openingAmount, Strings2.Lookup(33744), Strings2.Lookup(36152)) & Strings2.Lookup(59193))
        End If
        If sameDayTotal > 0 Then
            WriteDatabase.GrabacionBD(Strings2.Lookup(58937) & Replace(sameDayTotal, Strings2.Lookup(33744), Strings2.Lookup(36152)) & Strings2.Lookup(59228))
        End If

        ' The balance is always written last, even when it is zero or negative.
        WriteDatabase.GrabacionBD(Strings2.Lookup(59273) & Replace(balance, Strings2.Lookup(33744), Strings2.Lookup(36152)))

    End Sub

#End Region

End Class
