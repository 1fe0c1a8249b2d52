' Fills the statistics table from three passes over the source data and then records the report's
' title, filter and date range. A write statement runs first, then an adapter loads the target
' table through _oleDbConnection only to get its columns and an insert command. Two header queries
' and one line query are read through QueryDatabase, each bounded by _startDate and _endDate and
' narrowed by SearchFilter when it is set. Every source row becomes a new row in resultado, and a
' single Update at the end inserts them all. The closing writes go through WriteDatabase.
Imports Helpers.Strings2

Partial Public Class Listados_Estadisticas


    Private Sub SyncStatistics()


        ' Runs on WriteDatabase before the target table is read, so the Fill below sees its
        ' effect.
        WriteDatabase.GrabacionBD(cb12915521fa73a8e06a79dd9cbd913ee(49015))
        Dim resultado As New DataTable
        Dim adaptador As New System.Data.OleDb.OleDbDataAdapter(cb12915521fa73a8e06a79dd9cbd913ee(30611), _oleDbConnection)
        Dim creador As New System.Data.OleDb.OleDbCommandBuilder(adaptador)
        ' GetInsertCommand(True) names the parameters after the columns. Update uses this command
        ' for every row added in the passes below.
        adaptador.InsertCommand = creador.GetInsertCommand(True)
        ' Fill gives resultado its column schema, which NewRow needs for the named assignments.
        ' The loaded rows are Unchanged, so Update sends only the rows added later.
        adaptador.Fill(resultado)

        Dim registro As DataRow
        Dim consulta As String = ""


#Region "Hay 2 pasos, ya que busco en las primeras 3 tablas de la cabecera y despues en las dos de las primeras 3 de la linea."

#Region "Cabecera"
        ' The two dates are formatted with _dateFormat and placed between fixed query texts. This
        ' pattern is repeated in every pass.
        consulta = cb12915521fa73a8e06a79dd9cbd913ee(77143) & Format(_startDate, _dateFormat) & cb12915521fa73a8e06a79dd9cbd913ee(31466) & Format(_endDate, _dateFormat) & cb12915521fa73a8e06a79dd9cbd913ee(78389)

        If SearchFilter <> "" Then
            ' The filter is inserted four times, and each single quote is doubled, so l'olla
            ' becomes l''olla and the literal stays closed.
            consulta = consulta & cb12915521fa73a8e06a79dd9cbd913ee(41052) & SearchFilter.Replace("'", "''") & cb12915521fa73a8e06a79dd9cbd913ee(46865) & SearchFilter.Replace("'", "''") & cb12915521fa73a8e06a79dd9cbd913ee(78430) & SearchFilter.Replace("'", "''") & cb12915521fa73a8e06a79dd9cbd913ee(62192) & SearchFilter.Replace("'", "''") & cb12915521fa73a8e06a79dd9cbd913ee(31543)
        End If

        Dim tabla_pcp As DataTableReader
        tabla_pcp = QueryDatabase.ConsultaBD_DataTableReader(consulta)

        Do While tabla_pcp.Read
            registro = resultado.NewRow
            registro(cb12915521fa73a8e06a79dd9cbd913ee(32331)) = tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(62249))
            registro(cb12915521fa73a8e06a79dd9cbd913ee(51554)) = tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(78491))
            registro(cb12915521fa73a8e06a79dd9cbd913ee(44917)) = tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(62316))
            registro(cb12915521fa73a8e06a79dd9cbd913ee(35984)) = tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(62337))

            registro(cb12915521fa73a8e06a79dd9cbd913ee(36028)) = tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(38507))
            ' The value comes from the first column when it is not null, otherwise from the second
            ' one, and becomes 0 if that is null too. IIf evaluates both of its arguments, so each
            ' item is read again there.
            If Not IsDBNull(tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(78506))) Then
                registro(cb12915521fa73a8e06a79dd9cbd913ee(38647)) = IIf(IsDBNull(tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(78506))), 0, tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(78506)))
            Else
                registro(cb12915521fa73a8e06a79dd9cbd913ee(38647)) = IIf(IsDBNull(tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(78537))), 0, tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(78537)))
            End If

            registro(cb12915521fa73a8e06a79dd9cbd913ee(38554)) = tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(62392))
            ' The same source column is copied into two target columns.
            registro(cb12915521fa73a8e06a79dd9cbd913ee(38488)) = tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(78562))
            registro(cb12915521fa73a8e06a79dd9cbd913ee(38524)) = tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(78562))
            resultado.Rows.Add(registro)
        Loop
        ' The reader is closed before the variable is reused for the next pass.
        tabla_pcp.Close()

        ' The second header pass uses different query and filter texts, but it maps columns
        ' exactly like the first.
        consulta = cb12915521fa73a8e06a79dd9cbd913ee(78577) & Format(_startDate, _dateFormat) & cb12915521fa73a8e06a79dd9cbd913ee(31466) & Format(_endDate, _dateFormat) & cb12915521fa73a8e06a79dd9cbd913ee(78389)

        If SearchFilter <> "" Then
            consulta = consulta & cb12915521fa73a8e06a79dd9cbd913ee(41676) & SearchFilter.Replace("'", "''") & cb12915521fa73a8e06a79dd9cbd913ee(65118) & SearchFilter.Replace("'", "''") & cb12915521fa73a8e06a79dd9cbd913ee(78430) & SearchFilter.Replace("'", "''") & cb12915521fa73a8e06a79dd9cbd913ee(62192) & SearchFilter.Replace("'", "''") & cb12915521fa73a8e06a79dd9cbd913ee(31543)
        End If

        tabla_pcp = QueryDatabase.ConsultaBD_DataTableReader(consulta)

        Do While tabla_pcp.Read
            registro = resultado.NewRow
            registro(cb12915521fa73a8e06a79dd9cbd913ee(32331)) = tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(62249))
            registro(cb12915521fa73a8e06a79dd9cbd913ee(51554)) = tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(78491))
            registro(cb12915521fa73a8e06a79dd9cbd913ee(44917)) = tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(62316))
            registro(cb12915521fa73a8e06a79dd9cbd913ee(35984)) = tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(62337))

            registro(cb12915521fa73a8e06a79dd9cbd913ee(36028)) = tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(38507))
            If Not IsDBNull(tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(78506))) Then
                registro(cb12915521fa73a8e06a79dd9cbd913ee(38647)) = IIf(IsDBNull(tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(78506))), 0, tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(78506)))
            Else
                registro(cb12915521fa73a8e06a79dd9cbd913ee(38647)) = IIf(IsDBNull(tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(78537))), 0, tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(78537)))
            End If
            registro(cb12915521fa73a8e06a79dd9cbd913ee(38554)) = tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(62392))
            registro(cb12915521fa73a8e06a79dd9cbd913ee(38488)) = tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(78562))
            registro(cb12915521fa73a8e06a79dd9cbd913ee(38524)) = tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(78562))
            resultado.Rows.Add(registro)

        Loop
        tabla_pcp.Close()

#End Region

#Region "Lineas."

        ' The line pass reads the same date bounds and filter, and it also reads a per-line code
        ' that decides each row's sign.
        consulta = cb12915521fa73a8e06a79dd9cbd913ee(79859) & Format(_startDate, _dateFormat) & cb12915521fa73a8e06a79dd9cbd913ee(31466) & Format(_endDate, _dateFormat) & cb12915521fa73a8e06a79dd9cbd913ee(78389)

        If SearchFilter <> "" Then
            consulta = consulta & cb12915521fa73a8e06a79dd9cbd913ee(42081) & SearchFilter.Replace("'", "''") & cb12915521fa73a8e06a79dd9cbd913ee(67723) & SearchFilter.Replace("'", "''") & cb12915521fa73a8e06a79dd9cbd913ee(78430) & SearchFilter.Replace("'", "''") & cb12915521fa73a8e06a79dd9cbd913ee(62192) & SearchFilter.Replace("'", "''") & cb12915521fa73a8e06a79dd9cbd913ee(31543)
        End If

        tabla_pcp = QueryDatabase.ConsultaBD_DataTableReader(consulta)
        Dim codigo_linea As String
        Do While tabla_pcp.Read
            registro = resultado.NewRow

            ' A null code is replaced by the default text, so such lines take the unsigned branch
            ' below.
            codigo_linea = CStr(IIf(IsDBNull(tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(57528))), cb12915521fa73a8e06a79dd9cbd913ee(57567), tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(57528))))

            registro(cb12915521fa73a8e06a79dd9cbd913ee(32331)) = tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(62249))
            registro(cb12915521fa73a8e06a79dd9cbd913ee(51554)) = tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(78491))
            registro(cb12915521fa73a8e06a79dd9cbd913ee(44917)) = tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(62316))
            registro(cb12915521fa73a8e06a79dd9cbd913ee(35984)) = tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(62337))
            ' Lines whose code equals the default text keep their values as read.
            If codigo_linea = cb12915521fa73a8e06a79dd9cbd913ee(57567) Then
                registro(cb12915521fa73a8e06a79dd9cbd913ee(36028)) = tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(38507))
                If Not IsDBNull(tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(78506))) Then
                    registro(cb12915521fa73a8e06a79dd9cbd913ee(38647)) = IIf(IsDBNull(tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(78506))), 0, tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(78506)))
                Else
                    registro(cb12915521fa73a8e06a79dd9cbd913ee(38647)) = IIf(IsDBNull(tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(78537))), 0, tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(78537)))
                End If
                registro(cb12915521fa73a8e06a79dd9cbd913ee(38554)) = tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(62392))
            Else
                ' For any other code, the values from 38507 and 62392 are negated, so 4 and 10.5
                ' are stored as -4 and -10.5. The value chosen for 38647 keeps its sign in both
                ' branches.
                registro(cb12915521fa73a8e06a79dd9cbd913ee(36028)) = -tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(38507))
                If Not IsDBNull(tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(78506))) Then
                    registro(cb12915521fa73a8e06a79dd9cbd913ee(38647)) = IIf(IsDBNull(tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(78506))), 0, tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(78506)))
                Else
                    registro(cb12915521fa73a8e06a79dd9cbd913ee(38647)) = IIf(IsDBNull(tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(78537))), 0, tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(78537)))
                End If
                registro(cb12915521fa73a8e06a79dd9cbd913ee(38554)) = -tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(62392))
            End If
            registro(cb12915521fa73a8e06a79dd9cbd913ee(38488)) = tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(78562))
            registro(cb12915521fa73a8e06a79dd9cbd913ee(38524)) = tabla_pcp.Item(cb12915521fa73a8e06a79dd9cbd913ee(78562))
            resultado.Rows.Add(registro)
        Loop
        tabla_pcp.Close()

#End Region

        ' A single Update runs after all three passes. If any query throws before this point, none
        ' of the added rows are written.
        adaptador.Update(resultado)

#End Region

        ' ReportTitle and espacio are placed into the statement as they are.
        WriteDatabase.GrabacionBD(cb12915521fa73a8e06a79dd9cbd913ee(67792) & ReportTitle & cb12915521fa73a8e06a79dd9cbd913ee(67851) & espacio & cb12915521fa73a8e06a79dd9cbd913ee(31543))

        If IncludeDetails Then
            ' This runs only when IncludeDetails is set. Strings.Replace doubles the quotes just
            ' as String.Replace does above.
            WriteDatabase.GrabacionBD(cb12915521fa73a8e06a79dd9cbd913ee(67876) & Microsoft.VisualBasic.Strings.Replace(SearchFilter, "'", "''") & cb12915521fa73a8e06a79dd9cbd913ee(31543))
        End If

        ' These dates use the current culture's short format, not the _dateFormat used in the
        ' queries.
        WriteDatabase.GrabacionBD(cb12915521fa73a8e06a79dd9cbd913ee(81151) & _startDate.ToShortDateString & cb12915521fa73a8e06a79dd9cbd913ee(40004) & _endDate.ToShortDateString & cb12915521fa73a8e06a79dd9cbd913ee(40069))

    End Sub


End Class
