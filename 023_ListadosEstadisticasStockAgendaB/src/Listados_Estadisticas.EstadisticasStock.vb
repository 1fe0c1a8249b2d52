' Fills a table with stock movement rows read from three date-bounded queries, inserts them
' through an adapter, then writes log entries describing the report. Each query picks alternate
' SQL when ExtraFilter contains either of two markers, may add an article limit and a search
' clause, and maps every reader row into a new row of the adapter's table. The third query's rows
' store two figures with their sign flipped. The insert must come after all three loops, because
' only rows added since Fill are sent.
Imports System.Data.OleDb
Imports Helpers

Partial Public Class Listados_Estadisticas
    Private Sub RefreshStockStatistics()
        ' This statement runs before Fill, so any rows it changes are already in that state when
        ' the table loads.
        WriteDatabase.GrabacionBD(Strings2.GetString(49015))
        Dim AdaptadorTemporal As OleDbDataAdapter
        Dim ComandoActualizacionBuilder As OleDbCommandBuilder
        Dim tablaTemp4 As New DataTable
        Dim readerTemp4 As DataTableReader
        Dim sSql As String

        ' The adapter's select supplies the schema that the command builder needs to generate the
        ' insert.
        AdaptadorTemporal = New OleDbDataAdapter(Strings2.GetString(30611), _oleDbConnection)
        ComandoActualizacionBuilder = New OleDbCommandBuilder(AdaptadorTemporal)
        ' Passing True makes the generated insert use column names for its parameters. Only an
        ' insert command is set, so Update can only insert rows.
        AdaptadorTemporal.InsertCommand = ComandoActualizacionBuilder.GetInsertCommand(True)
        ' Fill gives tablaTemp4 the table's columns, so NewRow has every field the loops assign.
        ' Rows loaded here stay Unchanged and are not sent again.
        AdaptadorTemporal.Fill(tablaTemp4)

        'Primera consulta. 
        sSql = ""
        ' The start and end dates are formatted with _dateFormat before they are placed in the SQL
        ' text.
        sSql = Strings2.GetString(59468) & Format(_startDate, _dateFormat) & Strings2.GetString(31466) & Format(_endDate, _dateFormat) & Strings2.GetString(40069)
        ' Either marker in ExtraFilter swaps in alternate query text with the same date bounds.
        ' The same test later decides whether the extra lookup runs for each row.
        If ExtraFilter.Contains(Strings2.GetString(50529)) Or ExtraFilter.Contains(Strings2.GetString(50550)) Then
            sSql = Strings2.GetString(60732) & Format(_startDate, _dateFormat) & Strings2.GetString(31466) & Format(_endDate, _dateFormat) & Strings2.GetString(40069)
        End If
        ' A value of -1 or below means no article limit is added.
        If _idArticuloHasta > -1 Then sSql = sSql & Strings2.GetString(62080) & CStr(_idArticuloHasta)
        If Not SearchFilter = "" Then
            ' Doubling single quotes keeps the search text inside its SQL literal, so a'b becomes
            ' a''b. The same escaped text is placed in four spots in the clause.
            sSql = sSql & Strings2.GetString(41052) & SearchFilter.Replace("'", "''") & Strings2.GetString(46865) & SearchFilter.Replace("'", "''") & Strings2.GetString(62131) & SearchFilter.Replace("'", "''") & Strings2.GetString(62192) & SearchFilter.Replace("'", "''") & Strings2.GetString(31543)
        End If
        readerTemp4 = QueryDatabase.ConsultaBD_DataTableReader(sSql)
        While readerTemp4.Read
            Dim filaDestino As DataRow = tablaTemp4.NewRow
            ' The first destination column gets the first field. It is replaced by the second
            ' field only when that field is neither null nor empty.
            filaDestino(Strings2.GetString(32331)) = readerTemp4(Strings2.GetString(62249))
            If Not IsDBNull(readerTemp4(Strings2.GetString(62276))) Then
                If readerTemp4(Strings2.GetString(62276)).ToString.Length > 0 Then
                    filaDestino(Strings2.GetString(32331)) = readerTemp4(Strings2.GetString(62276))
                End If
            End If
            filaDestino(Strings2.GetString(51554)) = readerTemp4(Strings2.GetString(62301))
            filaDestino(Strings2.GetString(44917)) = readerTemp4(Strings2.GetString(62316))
            filaDestino(Strings2.GetString(35984)) = readerTemp4(Strings2.GetString(62337))
            filaDestino(Strings2.GetString(36028)) = readerTemp4(Strings2.GetString(38507))
            ' When the first source field is non-null, its value is used. Otherwise the second
            ' field is used, and a null there becomes 0.
            If Not IsDBNull(readerTemp4(Strings2.GetString(62358))) Then filaDestino(Strings2.GetString(38647)) = IIf(IsDBNull(readerTemp4(Strings2.GetString(62358))), 0, readerTemp4(Strings2.GetString(62358))) Else filaDestino(Strings2.GetString(38647)) = IIf(IsDBNull(readerTemp4(Strings2.GetString(62369))), 0, readerTemp4(Strings2.GetString(62369)))
            filaDestino(Strings2.GetString(38554)) = readerTemp4(Strings2.GetString(62392))
            filaDestino(Strings2.GetString(38488)) = readerTemp4(Strings2.GetString(62415))
            ' Both columns start with the same value. When the markers match, the second column is
            ' later replaced by that value joined with another field.
            filaDestino(Strings2.GetString(38524)) = readerTemp4(Strings2.GetString(62415))
            If (ExtraFilter.Contains(Strings2.GetString(50529)) Or ExtraFilter.Contains(Strings2.GetString(50550))) Then
                Dim dep As Double = 0
                ' A null field turns into an empty string through ToString here, so in this loop
                ' the lookup runs even when the field is null. dep starts at 0, and the value it
                ' holds after the call may be stored below.
                Dim Cadena As String = ConnectionCheck.Calcula_DEP_REF(QueryDatabase, CLng(readerTemp4(Strings2.GetString(62415))), readerTemp4(Strings2.GetString(51707)).ToString, dep)
                ' The returned text is appended to the source field, with a separator between
                ' them.
                filaDestino(Strings2.GetString(51554)) = readerTemp4(Strings2.GetString(62301)) & Strings2.GetString(35919) & Cadena
                If Not IsDBNull(readerTemp4(Strings2.GetString(51707))) Then
                    ' And evaluates both sides. That is harmless here because the outer check
                    ' already excluded null. dep replaces the earlier value only when the field is
                    ' non-empty and differs from one specific value.
                    If readerTemp4(Strings2.GetString(51707)).ToString.Length > 0 And readerTemp4(Strings2.GetString(51707)) <> Strings2.GetString(51742) Then
                        filaDestino(Strings2.GetString(38647)) = dep
                    End If
                End If
                filaDestino(Strings2.GetString(38524)) = readerTemp4(Strings2.GetString(62415)) & readerTemp4(Strings2.GetString(51707))
            End If
            ' Each new row stays in the Added state, which is why Update inserts it.
            tablaTemp4.Rows.Add(filaDestino)
        End While

        'Segunda consulta. 
        sSql = Strings2.GetString(62430) & Format(_startDate, _dateFormat) & Strings2.GetString(31466) & Format(_endDate, _dateFormat) & Strings2.GetString(40069)
        ' This is the second query, with its own base and alternate SQL but the same date, article
        ' and search handling as the first.
        If ExtraFilter.Contains(Strings2.GetString(50529)) Or ExtraFilter.Contains(Strings2.GetString(50550)) Then
            sSql = Strings2.GetString(63730) & Format(_startDate, _dateFormat) & Strings2.GetString(31466) & Format(_endDate, _dateFormat) & Strings2.GetString(40069)
        End If
        If _idArticuloHasta > -1 Then sSql = sSql & Strings2.GetString(62080) & CStr(_idArticuloHasta)
        If Not SearchFilter = "" Then
            ' The search clause opens with different text than in the first query, but it repeats
            ' the same escaped filter four times.
            sSql = sSql & Strings2.GetString(41676) & SearchFilter.Replace("'", "''") & Strings2.GetString(65118) & SearchFilter.Replace("'", "''") & Strings2.GetString(62131) & SearchFilter.Replace("'", "''") & Strings2.GetString(62192) & SearchFilter.Replace("'", "''") & Strings2.GetString(31543)
        End If
        readerTemp4 = QueryDatabase.ConsultaBD_DataTableReader(sSql)
        While readerTemp4.Read
            Dim filaDestino As DataRow = tablaTemp4.NewRow
            filaDestino(Strings2.GetString(32331)) = readerTemp4(Strings2.GetString(62249))
            If Not IsDBNull(readerTemp4(Strings2.GetString(62276))) Then
                If readerTemp4(Strings2.GetString(62276)).ToString.Length > 0 Then
                    filaDestino(Strings2.GetString(32331)) = readerTemp4(Strings2.GetString(62276))
                End If
            End If
            filaDestino(Strings2.GetString(51554)) = readerTemp4(Strings2.GetString(62301))
            filaDestino(Strings2.GetString(44917)) = readerTemp4(Strings2.GetString(62316))
            filaDestino(Strings2.GetString(35984)) = readerTemp4(Strings2.GetString(62337))
            filaDestino(Strings2.GetString(36028)) = readerTemp4(Strings2.GetString(38507))
            ' This uses the same null fallback as the first loop: the first field if present,
            ' otherwise the second, otherwise 0.
            If Not IsDBNull(readerTemp4(Strings2.GetString(62358))) Then filaDestino(Strings2.GetString(38647)) = IIf(IsDBNull(readerTemp4(Strings2.GetString(62358))), 0, readerTemp4(Strings2.GetString(62358))) Else filaDestino(Strings2.GetString(38647)) = IIf(IsDBNull(readerTemp4(Strings2.GetString(62369))), 0, readerTemp4(Strings2.GetString(62369)))
            filaDestino(Strings2.GetString(38554)) = readerTemp4(Strings2.GetString(62392))
            filaDestino(Strings2.GetString(38488)) = readerTemp4(Strings2.GetString(62415))
            filaDestino(Strings2.GetString(38524)) = readerTemp4(Strings2.GetString(62415))
            If (ExtraFilter.Contains(Strings2.GetString(50529)) Or ExtraFilter.Contains(Strings2.GetString(50550))) Then
                Dim dep As Double = 0
                Dim Cadena As String = ConnectionCheck.Calcula_DEP_REF(QueryDatabase, CLng(readerTemp4(Strings2.GetString(62415))), readerTemp4(Strings2.GetString(51707)).ToString, dep)
                filaDestino(Strings2.GetString(51554)) = readerTemp4(Strings2.GetString(62301)) & Strings2.GetString(35919) & Cadena
                If Not IsDBNull(readerTemp4(Strings2.GetString(51707))) Then
                    If readerTemp4(Strings2.GetString(51707)).ToString.Length > 0 And readerTemp4(Strings2.GetString(51707)) <> Strings2.GetString(51742) Then
                        filaDestino(Strings2.GetString(38647)) = dep
                    End If
                End If
                filaDestino(Strings2.GetString(38524)) = readerTemp4(Strings2.GetString(62415)) & readerTemp4(Strings2.GetString(51707))
            End If
            tablaTemp4.Rows.Add(filaDestino)
        End While

        'Tercera consulta. 
        sSql = Strings2.GetString(65195) & Format(_startDate, _dateFormat) & Strings2.GetString(31466) & Format(_endDate, _dateFormat) & Strings2.GetString(40069)
        ' This is the third query. Its rows are built like the others except for two sign-flipped
        ' figures and a null-guarded lookup.
        If ExtraFilter.Contains(Strings2.GetString(50529)) Or ExtraFilter.Contains(Strings2.GetString(50550)) Then
            sSql = Strings2.GetString(66419) & Format(_startDate, _dateFormat) & Strings2.GetString(31466) & Format(_endDate, _dateFormat) & Strings2.GetString(40069)
        End If
        If _idArticuloHasta > -1 Then sSql = sSql & Strings2.GetString(62080) & CStr(_idArticuloHasta)
        If Not SearchFilter = "" Then
            sSql = sSql & Strings2.GetString(42081) & SearchFilter.Replace("'", "''") & Strings2.GetString(67723) & SearchFilter.Replace("'", "''") & Strings2.GetString(62131) & SearchFilter.Replace("'", "''") & Strings2.GetString(62192) & SearchFilter.Replace("'", "''") & Strings2.GetString(31543)
        End If
        readerTemp4 = QueryDatabase.ConsultaBD_DataTableReader(sSql)
        While readerTemp4.Read
            Dim filaDestino As DataRow = tablaTemp4.NewRow
            filaDestino(Strings2.GetString(32331)) = readerTemp4(Strings2.GetString(62249))
            If Not IsDBNull(readerTemp4(Strings2.GetString(62276))) Then
                If readerTemp4(Strings2.GetString(62276)).ToString.Length > 0 Then
                    filaDestino(Strings2.GetString(32331)) = readerTemp4(Strings2.GetString(62276))
                End If
            End If
            filaDestino(Strings2.GetString(51554)) = readerTemp4(Strings2.GetString(62301))
            filaDestino(Strings2.GetString(44917)) = readerTemp4(Strings2.GetString(62316))
            filaDestino(Strings2.GetString(35984)) = readerTemp4(Strings2.GetString(62337))
            ' The value is stored negated, so a source value of 5 is stored as -5.
            filaDestino(Strings2.GetString(36028)) = -readerTemp4(Strings2.GetString(38507))
            If Not IsDBNull(readerTemp4(Strings2.GetString(62358))) Then filaDestino(Strings2.GetString(38647)) = IIf(IsDBNull(readerTemp4(Strings2.GetString(62358))), 0, readerTemp4(Strings2.GetString(62358))) Else filaDestino(Strings2.GetString(38647)) = IIf(IsDBNull(readerTemp4(Strings2.GetString(62369))), 0, readerTemp4(Strings2.GetString(62369)))
            ' This figure is also negated, so 3 is stored as -3.
            filaDestino(Strings2.GetString(38554)) = -readerTemp4(Strings2.GetString(62392))
            filaDestino(Strings2.GetString(38488)) = readerTemp4(Strings2.GetString(62415))
            filaDestino(Strings2.GetString(38524)) = readerTemp4(Strings2.GetString(62415))
            If (ExtraFilter.Contains(Strings2.GetString(50529)) Or ExtraFilter.Contains(Strings2.GetString(50550))) Then
                ' Unlike the first two loops, a null field here skips the lookup, the name suffix
                ' and the reference change entirely. The row keeps its plain values.
                If Not IsDBNull(readerTemp4(Strings2.GetString(51707))) Then
                    Dim dep As Double = 0
                    ' CStr is safe here only because the null check above excludes DBNull.
                    Dim Cadena As String = ConnectionCheck.Calcula_DEP_REF(QueryDatabase, CLng(readerTemp4(Strings2.GetString(62415))), CStr(readerTemp4(Strings2.GetString(51707))), dep)
                    filaDestino(Strings2.GetString(51554)) = readerTemp4(Strings2.GetString(62301)) & Strings2.GetString(35919) & Cadena
                    If readerTemp4(Strings2.GetString(51707)).ToString.Length > 0 And readerTemp4(Strings2.GetString(51707)) <> Strings2.GetString(51742) Then
                        filaDestino(Strings2.GetString(38647)) = dep
                    End If
                    filaDestino(Strings2.GetString(38524)) = readerTemp4(Strings2.GetString(62415)) & readerTemp4(Strings2.GetString(51707))
                End If
            End If
            tablaTemp4.Rows.Add(filaDestino)
        End While

        ' All rows from the three queries are inserted in one call.
        AdaptadorTemporal.Update(tablaTemp4)
        ' This log entry is written only after the insert, and it combines the report title with
        ' the espacio value.
        WriteDatabase.GrabacionBD(Strings2.GetString(67792) & ReportTitle & Strings2.GetString(67851) & espacio & Strings2.GetString(31543))
        ' The search filter is logged, with quotes doubled, only when IncludeDetails is set.
        If IncludeDetails Then
            WriteDatabase.GrabacionBD(Strings2.GetString(67876) & Replace(SearchFilter, "'", "''") & Strings2.GetString(31543))
        End If
        ' ToShortDateString follows the current culture, unlike the _dateFormat used when building
        ' the queries.
        WriteDatabase.GrabacionBD(Strings2.GetString(67953) & _startDate.ToShortDateString & Strings2.GetString(68026) & _endDate.ToShortDateString & Strings2.GetString(31543))

    End Sub
End Class
