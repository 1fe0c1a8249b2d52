' Builds a statistics report for the _startDate to _endDate range by running a series of queries
' whose text comes from Strings2.Lookup, folding their rows into one row per date in a table
' loaded through an OleDb adapter, and then writing totals and report header rows to the database.
' The query blocks share one filter pattern (date range, optional quoted SearchFilter, optional
' _idClienteHasta bound) and one merge loop in which Fila is the row being built and maxFecha
' holds its date. Order matters: the table is filled before rows are added, so the final Update
' inserts only the new rows, and the sums gathered by the third and fourth queries feed the writes
' near the end. ComputeLostClients, ExtraFilter, IncludeAll and IncludeDetails switch the optional
' parts on.
Imports Utilidades
Imports System.Data.OleDb
Imports Helpers


Partial Public Class Listados_Estadisticas

    Private Sub GenerateStatisticsReport()
        ' Four running sums, each filled by one of two summing queries and split by the boolean
        ' column 42464, and each written out only when above zero.
        Dim Facturado As Double = 0
        Dim FacturadoSinIva As Double = 0
        Dim FacturadoSinIva_AgrupadaPorTipos As Double = 0
        Dim Agrupado_Por_tipo_sin_IVA As Double = 0

        ' This write runs before any query of the report; its result is not used.
        Dim graba As Integer = WriteDatabase.GrabacionBD(Strings2.Lookup(30566))

        ' The hourly occupancy listing runs only when ComputeLostClients is set and the start date
        ' is not after MaxDate.
        If ComputeLostClients Then
            If (_startDate <= MaxDate) Then
                ' The listing object gets the same connections, filters and dates as this report,
                ' with -1 as its last argument; it is run only when its continuar flag is set.
                Dim list As New Listados_Caja_Ventas_Tpv.Listados_Estadisticas(ReportConnection, _oleDbConnection, CodeFilter, ExtraFilter, IncludeDetails, _startDate, _endDate, IncludeAll, SearchFilter, -1)
                If list.continuar Then
                    list.CrearListadoOcupacionXHoras()
                End If
            End If
        End If


        Dim Fila As DataRow
        Dim maxFecha As Date
        Dim FilaGrabada As Boolean = False
        Dim GrabadoEnTabla As Boolean = False

        ' Fill loads the rows already stored here, and the loops below append new rows to it.
        Dim TablaAgenda_Estadisticas As DataTable = New DataTable


        Dim selectorC As OleDbDataAdapter = New OleDbDataAdapter(Strings2.Lookup(30611), _oleDbConnection)
        Dim commandos As OleDbCommandBuilder = New OleDbCommandBuilder(selectorC)
        ' The command builder creates the insert command from the select, passing True so
        ' parameter names follow column names; Update at the end uses it for every row added after
        ' the Fill.
        selectorC.InsertCommand = commandos.GetInsertCommand(True)

        Dim lectorUpdate As Integer
        ' Filling first leaves the loaded rows Unchanged, so the later Update sends only rows
        ' added by this method.
        lectorUpdate = selectorC.Fill(TablaAgenda_Estadisticas)

        ' Dates go into the SQL text through _dateFormat, so the query text depends on that format
        ' matching what the database accepts.
        Dim consulta As String = Strings2.Lookup(40756) & Format(_startDate, _dateFormat) & Strings2.Lookup(31466) & Format(_endDate, _dateFormat) & Strings2.Lookup(40069)
        ' Single quotes in SearchFilter are doubled so that the value stays inside a quoted SQL
        ' literal; an empty filter adds no condition.
        If SearchFilter <> "" Then
            consulta &= Strings2.Lookup(41052) & Replace(SearchFilter, "'", "''") & Strings2.Lookup(31543)
        End If
        ' A client bound is added only when _idClienteHasta is positive; zero or a negative value
        ' means no bound.
        If _idClienteHasta > 0 Then
            consulta &= Strings2.Lookup(41125) & _idClienteHasta
        End If

        consulta &= Strings2.Lookup(41168)

        ' The reader is read forward once; rows from it are merged into Fila by date.
        Dim lector As DataTableReader = QueryDatabase.ConsultaBD_DataTableReader(consulta)


        'OPTIMIZACION, CALCULAMOS PRIMERA FILA PARA PODER COMPARAR 
        Fila = TablaAgenda_Estadisticas.NewRow

        ' The first reader row seeds Fila and maxFecha; with no rows, GrabadoEnTabla stays False
        ' and the detached Fila is never added.
        If lector.Read Then
            GrabadoEnTabla = True
            maxFecha = lector.Item(Strings2.Lookup(38371))

            Fila.Item(Strings2.Lookup(38358)) = lector.Item(Strings2.Lookup(38371))
            ' Because "-" binds tighter than "&", the column value minus 6 is appended to the
            ' lookup prefix to form the argument name; for example, a value of 8 gives the prefix
            ' followed by "2". The call late-binds a property set on the row with that name and
            ' the amount column.
            CallByName(Fila, Strings2.Lookup(41293), CallType.Set, Strings2.Lookup(41302) & lector.Item(Strings2.Lookup(41313)) - 6, lector.Item(Strings2.Lookup(41332)))
            Fila.Item(Strings2.Lookup(35984)) = lector.Item(Strings2.Lookup(41351))

            ' Rows from this first query are marked 1 in column 36028; the second and fourth
            ' queries mark theirs 2.
            Fila.Item(Strings2.Lookup(36028)) = 1

        End If

        ' Rows are merged only while consecutive reader rows share a date, so each date must
        ' arrive in one run; a date that reappears after another date gets a second row.
        While lector.Read
            ' Same date: the named cell is set again and the amount column is accumulated into the
            ' open row.
            If maxFecha = lector.Item(Strings2.Lookup(38371)) Then
                CallByName(Fila, Strings2.Lookup(41293), CallType.Set, Strings2.Lookup(41302) & lector.Item(Strings2.Lookup(41313)) - 6, lector.Item(Strings2.Lookup(41332)))
                ' The += relies on late binding to add the reader value to the stored cell, so
                ' both must hold numbers.
                Fila.Item(Strings2.Lookup(35984)) += lector.Item(Strings2.Lookup(41351))
                Fila.Item(Strings2.Lookup(36028)) = 1
            Else
                'Damos de alta la fila y generamos una nueva
                TablaAgenda_Estadisticas.Rows.Add(Fila)
                Fila = TablaAgenda_Estadisticas.NewRow
                maxFecha = lector.Item(Strings2.Lookup(38371))

                Fila.Item(Strings2.Lookup(38358)) = lector.Item(Strings2.Lookup(38371))
                CallByName(Fila, Strings2.Lookup(41293), CallType.Set, Strings2.Lookup(41302) & lector.Item(Strings2.Lookup(41313)) - 6, lector.Item(Strings2.Lookup(41332)))
                Fila.Item(Strings2.Lookup(35984)) = lector.Item(Strings2.Lookup(41351))
                Fila.Item(Strings2.Lookup(36028)) = 1
            End If
        End While

        ' The last open row has not been added by the loop, so it is added here when the first
        ' Read found data.
        If GrabadoEnTabla Then
            TablaAgenda_Estadisticas.Rows.Add(Fila)
        End If


        ' Second query, with the same filters and ending as the first, merged by the same date
        ' loop into new rows marked 2.
        consulta = Strings2.Lookup(41376) & Format(_startDate, _dateFormat) & Strings2.Lookup(31466) & Format(_endDate, _dateFormat) & Strings2.Lookup(40069)
        If SearchFilter <> "" Then
            consulta &= Strings2.Lookup(41676) & Replace(SearchFilter, "'", "''") & Strings2.Lookup(31543)
        End If
        If _idClienteHasta > 0 Then
            consulta &= Strings2.Lookup(41125) & _idClienteHasta
        End If

        consulta &= Strings2.Lookup(41168)

        lector = QueryDatabase.ConsultaBD_DataTableReader(consulta)

        ' FilaGrabada is reset before each query so that the closing Add only happens when that
        ' query returned a row.
        FilaGrabada = False

        If lector.Read Then
            FilaGrabada = True
            Fila = TablaAgenda_Estadisticas.NewRow
            maxFecha = lector.Item(Strings2.Lookup(38371))

            Fila.Item(Strings2.Lookup(38358)) = lector.Item(Strings2.Lookup(38371))
            CallByName(Fila, Strings2.Lookup(41293), CallType.Set, Strings2.Lookup(41302) & lector.Item(Strings2.Lookup(41313)) - 6, lector.Item(Strings2.Lookup(41332)))
            Fila.Item(Strings2.Lookup(35984)) = lector.Item(Strings2.Lookup(41351))

            ' A new Fila is taken only once this query has a row, so with an empty result the
            ' previous Fila, already added, is not touched again.
            Fila.Item(Strings2.Lookup(36028)) = 2

        End If

        While lector.Read
            If maxFecha = lector.Item(Strings2.Lookup(38371)) Then
                CallByName(Fila, Strings2.Lookup(41293), CallType.Set, Strings2.Lookup(41302) & lector.Item(Strings2.Lookup(41313)) - 6, lector.Item(Strings2.Lookup(41332)))
                Fila.Item(Strings2.Lookup(35984)) += lector.Item(Strings2.Lookup(41351))
                Fila.Item(Strings2.Lookup(36028)) = 2
            Else
                'Damos de alta la fila y generamos una nueva
                TablaAgenda_Estadisticas.Rows.Add(Fila)
                Fila = TablaAgenda_Estadisticas.NewRow
                maxFecha = lector.Item(Strings2.Lookup(38371))

                Fila.Item(Strings2.Lookup(38358)) = lector.Item(Strings2.Lookup(38371))
                CallByName(Fila, Strings2.Lookup(41293), CallType.Set, Strings2.Lookup(41302) & lector.Item(Strings2.Lookup(41313)) - 6, lector.Item(Strings2.Lookup(41332)))
                Fila.Item(Strings2.Lookup(35984)) = lector.Item(Strings2.Lookup(41351))
                Fila.Item(Strings2.Lookup(36028)) = 2
            End If
        End While

        If FilaGrabada Then
            TablaAgenda_Estadisticas.Rows.Add(Fila)
        End If


        ' Third query, built with its own lookups and a three-part ending; it only feeds sums and
        ' adds no table rows.
        consulta = Strings2.Lookup(41753) & Format(_startDate, _dateFormat) & Strings2.Lookup(31466) & Format(_endDate, _dateFormat) & Strings2.Lookup(40069)
        If SearchFilter <> "" Then
            consulta &= Strings2.Lookup(42081) & Replace(SearchFilter, "'", "''") & Strings2.Lookup(31543)
        End If
        If _idClienteHasta > 0 Then
            consulta &= Strings2.Lookup(41125) & _idClienteHasta
        End If

        consulta &= Strings2.Lookup(42150)
        consulta &= Strings2.Lookup(42211)
        consulta &= Strings2.Lookup(42304)

        lector = QueryDatabase.ConsultaBD_DataTableReader(consulta)

        FilaGrabada = False

        ' The first Read and the loop together visit every row; column 42464 set to False sends
        ' the amount to Facturado, otherwise to FacturadoSinIva.
        If lector.Read() Then
            FilaGrabada = True
            If lector.Item(Strings2.Lookup(42464)) = False Then
                Facturado += lector.Item(Strings2.Lookup(41351))
            Else
                FacturadoSinIva += lector.Item(Strings2.Lookup(41351))
            End If
        End If

        While lector.Read
            If lector.Item(Strings2.Lookup(42464)) = False Then
                Facturado += lector.Item(Strings2.Lookup(41351))
            Else
                FacturadoSinIva += lector.Item(Strings2.Lookup(41351))
            End If
        End While


        ' Fourth query, the same as the third except for its middle ending part (42497 instead of
        ' 42211); its amounts are split the same way into the two grouped sums.
        consulta = Strings2.Lookup(41753) & Format(_startDate, _dateFormat) & Strings2.Lookup(31466) & Format(_endDate, _dateFormat) & Strings2.Lookup(40069)
        If SearchFilter <> "" Then
            consulta &= Strings2.Lookup(42081) & Replace(SearchFilter, "'", "''") & Strings2.Lookup(31543)
        End If
        If _idClienteHasta > 0 Then
            consulta &= Strings2.Lookup(41125) & _idClienteHasta
        End If

        consulta &= Strings2.Lookup(42150)
        consulta &= Strings2.Lookup(42497)
        consulta &= Strings2.Lookup(42304)

        lector = QueryDatabase.ConsultaBD_DataTableReader(consulta)

        FilaGrabada = False

        If lector.Read() Then
            FilaGrabada = True
            If lector.Item(Strings2.Lookup(42464)) = False Then
                FacturadoSinIva_AgrupadaPorTipos += lector.Item(Strings2.Lookup(41351))
            Else
                Agrupado_Por_tipo_sin_IVA += lector.Item(Strings2.Lookup(41351))
            End If
        End If

        While lector.Read
            If lector.Item(Strings2.Lookup(42464)) = False Then
                FacturadoSinIva_AgrupadaPorTipos += lector.Item(Strings2.Lookup(41351))
            Else
                Agrupado_Por_tipo_sin_IVA += lector.Item(Strings2.Lookup(41351))
            End If
        End While


        ' This extra merged block runs when ExtraFilter contains any of five lookup strings; Or
        ' evaluates every Contains, so ExtraFilter must not be Nothing.
        If ExtraFilter.Contains(Strings2.Lookup(42590)) Or ExtraFilter.Contains(Strings2.Lookup(42607)) Or ExtraFilter.Contains(Strings2.Lookup(42628)) Or ExtraFilter.Contains(Strings2.Lookup(42635)) Or ExtraFilter.Contains(Strings2.Lookup(42652)) Then
            ' Rows from this block are merged by date like the second query's and also marked 2.
            consulta = Strings2.Lookup(42669) & Format(_startDate, _dateFormat) & Strings2.Lookup(31466) & Format(_endDate, _dateFormat) & Strings2.Lookup(40069)
            If SearchFilter <> "" Then
                consulta &= Strings2.Lookup(42975) & Replace(SearchFilter, "'", "''") & Strings2.Lookup(31543)
            End If
            If _idClienteHasta > 0 Then
                consulta &= Strings2.Lookup(41125) & _idClienteHasta
            End If
            consulta &= Strings2.Lookup(41168)

            lector = QueryDatabase.ConsultaBD_DataTableReader(consulta)
            FilaGrabada = False

            If lector.Read() Then
                FilaGrabada = True
                Fila = TablaAgenda_Estadisticas.NewRow
                maxFecha = lector.Item(Strings2.Lookup(38371))

                Fila.Item(Strings2.Lookup(38358)) = lector.Item(Strings2.Lookup(38371))
                CallByName(Fila, Strings2.Lookup(41293), CallType.Set, Strings2.Lookup(41302) & lector.Item(Strings2.Lookup(41313)) - 6, lector.Item(Strings2.Lookup(41332)))
                Fila.Item(Strings2.Lookup(35984)) = lector.Item(Strings2.Lookup(41351))
                Fila.Item(Strings2.Lookup(36028)) = 2
            End If

            While lector.Read
                If maxFecha = lector.Item(Strings2.Lookup(38371)) Then
                    CallByName(Fila, Strings2.Lookup(41293), CallType.Set, Strings2.Lookup(41302) & lector.Item(Strings2.Lookup(41313)) - 6, lector.Item(Strings2.Lookup(41332)))
                    Fila.Item(Strings2.Lookup(35984)) += lector.Item(Strings2.Lookup(41351))
                    Fila.Item(Strings2.Lookup(36028)) = 2
                Else
                    'Damos de alta la fila y generamos una nueva
                    TablaAgenda_Estadisticas.Rows.Add(Fila)
                    Fila = TablaAgenda_Estadisticas.NewRow
                    maxFecha = lector.Item(Strings2.Lookup(38371))

                    Fila.Item(Strings2.Lookup(38358)) = lector.Item(Strings2.Lookup(38371))
                    CallByName(Fila, Strings2.Lookup(41293), CallType.Set, Strings2.Lookup(41302) & lector.Item(Strings2.Lookup(41313)) - 6, lector.Item(Strings2.Lookup(41332)))
                    Fila.Item(Strings2.Lookup(35984)) = lector.Item(Strings2.Lookup(41351))
                    Fila.Item(Strings2.Lookup(36028)) = 2
                End If
            End While

            If FilaGrabada Then
                TablaAgenda_Estadisticas.Rows.Add(Fila)
            End If
        End If

        ' With IncludeAll, one more query is merged by date; its rows get no value in column
        ' 36028.
        If IncludeAll Then
            consulta = Strings2.Lookup(43058) & Format(_startDate, _dateFormat) & Strings2.Lookup(31466) & Format(_endDate, _dateFormat) & Strings2.Lookup(40069)
            If SearchFilter <> "" Then
                consulta &= Strings2.Lookup(39565) & Replace(SearchFilter, "'", "''") & Strings2.Lookup(31543)
            End If
            If _idClienteHasta > 0 Then
                consulta &= Strings2.Lookup(41125) & _idClienteHasta
            End If
            consulta &= Strings2.Lookup(41168)

            lector = QueryDatabase.ConsultaBD_DataTableReader(consulta)

            ' Fila is taken before the Read here, so an empty result leaves a detached row that is
            ' never added.
            Fila = TablaAgenda_Estadisticas.NewRow
            FilaGrabada = False

            If lector.Read() Then
                FilaGrabada = True
                maxFecha = lector.Item(Strings2.Lookup(38371))

                Fila.Item(Strings2.Lookup(38358)) = lector.Item(Strings2.Lookup(38371))
                CallByName(Fila, Strings2.Lookup(41293), CallType.Set, Strings2.Lookup(41302) & lector.Item(Strings2.Lookup(41313)) - 6, lector.Item(Strings2.Lookup(41332)))
                Fila.Item(Strings2.Lookup(35984)) = lector.Item(Strings2.Lookup(41351))
            End If

            While lector.Read
                If maxFecha = lector.Item(Strings2.Lookup(38371)) Then
                    CallByName(Fila, Strings2.Lookup(41293), CallType.Set, Strings2.Lookup(41302) & lector.Item(Strings2.Lookup(41313)) - 6, lector.Item(Strings2.Lookup(41332)))
                    Fila.Item(Strings2.Lookup(35984)) += lector.Item(Strings2.Lookup(41351))
                Else
                    'Damos de alta la fila y generamos una nueva
                    TablaAgenda_Estadisticas.Rows.Add(Fila)
                    Fila = TablaAgenda_Estadisticas.NewRow
                    maxFecha = lector.Item(Strings2.Lookup(38371))

                    Fila.Item(Strings2.Lookup(38358)) = lector.Item(Strings2.Lookup(38371))
                    CallByName(Fila, Strings2.Lookup(41293), CallType.Set, Strings2.Lookup(41302) & lector.Item(Strings2.Lookup(41313)) - 6, lector.Item(Strings2.Lookup(41332)))
                    Fila.Item(Strings2.Lookup(35984)) = lector.Item(Strings2.Lookup(41351))
                End If
            End While

            If FilaGrabada Then
                TablaAgenda_Estadisticas.Rows.Add(Fila)
            End If
        End If

        ' Sends all rows added above as inserts through the generated command; rows loaded by Fill
        ' are not changed.
        Dim filasActualizadas As Integer = selectorC.Update(TablaAgenda_Estadisticas)

        ' Stock movement total for the same dates and SearchFilter with -1 as its code argument;
        ' it is written when nonzero, so negative totals are stored too.
        Dim Parte_movimientos_ventas_stocks As Double = ConnectionCheck.StockMovementsTotal(QueryDatabase, _startDate, _endDate, CStr(-1), SearchFilter)

        If Parte_movimientos_ventas_stocks <> 0 Then
            WriteDatabase.Update_BD_Local(Strings2.Lookup(43560), Strings2.Lookup(43577) & Parte_movimientos_ventas_stocks & Strings2.Lookup(43618), "", False, Strings2.Lookup(43621), False, "", "", "", -1)
        End If

        ' Same as above for the ordinary-invoice part, written with the second of the two target
        ' lookups (43644).
        Dim Parte_movimientos_ventas_stocks_fact_Ordinaria As Double = ConnectionCheck.OrdinaryInvoiceStockMovementsTotal(QueryDatabase, _startDate, _endDate, CStr(-1), SearchFilter)

        If Parte_movimientos_ventas_stocks_fact_Ordinaria <> 0 Then
            WriteDatabase.Update_BD_Local(Strings2.Lookup(43560), Strings2.Lookup(43577) & Parte_movimientos_ventas_stocks_fact_Ordinaria & Strings2.Lookup(43618), "", False, Strings2.Lookup(43644), False, "", "", "", -1)
        End If

        ' The four invoiced sums are written only when greater than zero; sums from the
        ' non-grouped query use the 43577 prefix and the grouped ones the 43667 prefix.
        If Facturado > 0 Then
            WriteDatabase.Update_BD_Local(Strings2.Lookup(43560), Strings2.Lookup(43577) & Facturado & Strings2.Lookup(43618), "", False, Strings2.Lookup(43621), False, "", "", "", -1)
        End If
        ' Sums from rows whose column 42464 is True use target 43644, while the others use 43621,
        ' matching the stock writes above.
        If FacturadoSinIva > 0 Then
            WriteDatabase.Update_BD_Local(Strings2.Lookup(43560), Strings2.Lookup(43577) & FacturadoSinIva & Strings2.Lookup(43618), "", False, Strings2.Lookup(43644), False, "", "", "", -1)
        End If
        If FacturadoSinIva_AgrupadaPorTipos > 0 Then
            WriteDatabase.Update_BD_Local(Strings2.Lookup(43560), Strings2.Lookup(43667) & FacturadoSinIva_AgrupadaPorTipos & Strings2.Lookup(43618), "", False, Strings2.Lookup(43621), False, "", "", "", -1)
        End If
        If Agrupado_Por_tipo_sin_IVA > 0 Then
            WriteDatabase.Update_BD_Local(Strings2.Lookup(43560), Strings2.Lookup(43667) & Agrupado_Por_tipo_sin_IVA & Strings2.Lookup(43618), "", False, Strings2.Lookup(43644), False, "", "", "", -1)
        End If

        ' _textoHasta is rebuilt on each call, and _textoDesde is appended after a separator only
        ' when not empty.
        _textoHasta = Strings2.Lookup(43708)
        If _textoDesde.Length > 0 Then
            _textoHasta = _textoHasta & Strings2.Lookup(35919) & _textoDesde
        End If

        ' Writes the report header row from ReportTitle, espacio, _textoHasta and both dates
        ' formatted with the 32808 lookup pattern.
        Dim graba_clientes As Integer = WriteDatabase.GrabacionBD(Strings2.Lookup(32534) & ReportTitle &
                                    Strings2.Lookup(32595) & espacio &
                                    Strings2.Lookup(43747) & _textoHasta &
                                    Strings2.Lookup(43814) & _startDate.ToString(Strings2.Lookup(32808)) &
                                    Strings2.Lookup(43881) & _endDate.ToString(Strings2.Lookup(32808)) & Strings2.Lookup(31543))

        ' With IncludeDetails, the search filter is also stored, with its quotes doubled the same
        ' way as in the queries.
        If IncludeDetails Then
            Dim graba_detalle As Integer = WriteDatabase.GrabacionBD(Strings2.Lookup(32846) & Replace(SearchFilter, "'", "''") & Strings2.Lookup(31543))
        End If

    End Sub

End Class
