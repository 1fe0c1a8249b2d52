' Refills a statistics table with rows read over the _startDate to _endDate range. A start message
' is logged, and a DataTable is filled to get the target schema. Three reader queries then run,
' and each result row is copied into a new table row. The three passes share the same optional
' client and search conditions, and the third negates two copied values. One adapter Update
' inserts all new rows, after which further statements and a date log are written. EscaparTexto
' doubles the single quotes in the search text before it is embedded.
Imports System.Data.OleDb
Imports Helpers

Partial Public Class Listados_Estadisticas

    ''' <summary>
    ''' Every SQL text and column name comes from Strings2.GetString, with dates formatted by
    ''' _dateFormat. No row reaches the database before the Update near the end.
    ''' </summary>
    Private Sub RefreshStatisticsTable()
        WriteDatabase.GrabacionBD(Strings2.GetString(49015))

        Dim FilaNueva As DataRow

        Dim miAdaptador As OleDbDataAdapter
        Dim miBuilder As OleDbCommandBuilder

        Dim dtArtAprob As New DataTable
        ' Fill supplies the schema that NewRow uses. The insert command must be set before the
        ' final Update, and filled rows stay unchanged, so only the new rows are inserted.
        miAdaptador = New OleDbDataAdapter(Strings2.GetString(30611), _oleDbConnection)
        miBuilder = New OleDbCommandBuilder(miAdaptador)

        miAdaptador.InsertCommand = miBuilder.GetInsertCommand(True)

        Dim numReg As Integer = miAdaptador.Fill(dtArtAprob)

        Dim strConsulta2 As String = ""
        ' Each query is built as prefix, start date, middle fragment, end date and closing
        ' fragment. The marker variant swaps only the prefix, and the fragment appended next
        ' applies to both variants.
        strConsulta2 = Strings2.GetString(81337) & Format(_startDate, _dateFormat) & Strings2.GetString(31466) & Format(_endDate, _dateFormat) & Strings2.GetString(40069)
        If ExtraFilter.Contains(Strings2.GetString(50529)) Or ExtraFilter.Contains(Strings2.GetString(50550)) Then
            strConsulta2 = Strings2.GetString(82515) & Format(_startDate, _dateFormat) & Strings2.GetString(31466) & Format(_endDate, _dateFormat) & Strings2.GetString(40069)
        End If

        strConsulta2 = strConsulta2 & Strings2.GetString(83791)

        ' A value of -1 means no client filter; otherwise the id is appended as text after its
        ' fragment.
        If _idClienteDesde > -1 Then
            strConsulta2 = strConsulta2 & Strings2.GetString(83826) & CStr(_idClienteDesde)
        End If

        ' A SearchFilter of Nothing compares equal to an empty string in Visual Basic, so it skips
        ' this block. Each embedded copy goes through EscaparTexto.
        If SearchFilter <> "" Then
            strConsulta2 = strConsulta2 & Strings2.GetString(41052) & EscaparTexto(SearchFilter) & Strings2.GetString(46865) & EscaparTexto(SearchFilter) & Strings2.GetString(62131) & EscaparTexto(SearchFilter) & Strings2.GetString(83873) & EscaparTexto(SearchFilter) & Strings2.GetString(31543)
        End If

        Dim Lector2 As DataTableReader = QueryDatabase.ConsultaBD_DataTableReader(strConsulta2)

        Do While Lector2.Read

            FilaNueva = dtArtAprob.NewRow()


            ' The first column takes one reader value and is overwritten by a second reader column
            ' only when that column is neither DBNull nor empty.
            FilaNueva(Strings2.GetString(32331)) = Lector2(Strings2.GetString(62249))
            If Not IsDBNull(Lector2(Strings2.GetString(83926))) Then
                If (Lector2(Strings2.GetString(83926))).ToString.Length > 0 Then
                    FilaNueva(Strings2.GetString(32331)) = Lector2(Strings2.GetString(83926))

                End If
            End If

            FilaNueva(Strings2.GetString(51554)) = Lector2(Strings2.GetString(62301))
            FilaNueva(Strings2.GetString(44917)) = Lector2(Strings2.GetString(83935))

            FilaNueva(Strings2.GetString(35984)) = Lector2(Strings2.GetString(83952))
            FilaNueva(Strings2.GetString(36028)) = Lector2(Strings2.GetString(38507))

            FilaNueva(Strings2.GetString(38647)) = Lector2(Strings2.GetString(62358))
            FilaNueva(Strings2.GetString(38554)) = Lector2(Strings2.GetString(62392))

            ' Both columns start from the same reader value. Only the second is extended in marker
            ' mode, so one keeps the plain id while the other can split it by the lookup column.
            FilaNueva(Strings2.GetString(38488)) = Lector2(Strings2.GetString(62415))
            FilaNueva(Strings2.GetString(38524)) = (Lector2(Strings2.GetString(62415)))

            If ExtraFilter.Contains(Strings2.GetString(50529)) Or ExtraFilter.Contains(Strings2.GetString(50550)) Then

                Dim encon As Double = 0
                ' A DBNull lookup column reaches BuscaPrecio as an empty string. The returned text
                ' is appended to the description. encon starts at 0 for each row and replaces the
                ' amount column only when the lookup column is non-null, non-empty and not the
                ' fixed value.
                Dim encarrec As String = ConnectionCheck.BuscaPrecio(QueryDatabase, CLng(Lector2(Strings2.GetString(62415))), Lector2(Strings2.GetString(51707)).ToString(), encon)
                FilaNueva(Strings2.GetString(51554)) = Lector2(Strings2.GetString(62301)) & Strings2.GetString(35919) & encarrec

                If Not IsDBNull(Lector2(Strings2.GetString(51707))) Then
                    If (Lector2(Strings2.GetString(51707))).ToString.Length > 0 And (Lector2(Strings2.GetString(51707))) <> Strings2.GetString(51742) Then
                        FilaNueva(Strings2.GetString(38647)) = encon
                    End If
                End If
                ' The id and the lookup column are joined as text, so 12 and A give 12A.
                FilaNueva(Strings2.GetString(38524)) = (Lector2(Strings2.GetString(62415))) & (Lector2(Strings2.GetString(51707)))

            End If

            dtArtAprob.Rows.Add(FilaNueva)

        Loop

        ' The second pass uses different prefixes, but its closing, client and marker handling and
        ' its row copying match the first pass. A change to one loop must be repeated in all
        ' three.
        strConsulta2 = Strings2.GetString(83969) & Format(_startDate, _dateFormat) & Strings2.GetString(31466) & Format(_endDate, _dateFormat) & Strings2.GetString(40069)
        If ExtraFilter.Contains(Strings2.GetString(50529)) Or ExtraFilter.Contains(Strings2.GetString(50550)) Then
            strConsulta2 = Strings2.GetString(85195) & Format(_startDate, _dateFormat) & Strings2.GetString(31466) & Format(_endDate, _dateFormat) & Strings2.GetString(40069)
        End If

        strConsulta2 = strConsulta2 & Strings2.GetString(83791)

        If _idClienteDesde > -1 Then
            strConsulta2 = strConsulta2 & Strings2.GetString(83826) & CStr(_idClienteDesde)
        End If

        If SearchFilter <> "" Then
            ' Only the first two search fragments differ from the first pass.
            strConsulta2 = strConsulta2 & Strings2.GetString(41676) & EscaparTexto(SearchFilter) & Strings2.GetString(65118) & EscaparTexto(SearchFilter) & Strings2.GetString(62131) & EscaparTexto(SearchFilter) & Strings2.GetString(83873) & EscaparTexto(SearchFilter) & Strings2.GetString(31543)
        End If

        Lector2 = QueryDatabase.ConsultaBD_DataTableReader(strConsulta2)

        Do While Lector2.Read

            FilaNueva = dtArtAprob.NewRow()


            FilaNueva(Strings2.GetString(32331)) = Lector2(Strings2.GetString(62249))
            If Not IsDBNull(Lector2(Strings2.GetString(83926))) Then
                If (Lector2(Strings2.GetString(83926))).ToString.Length > 0 Then
                    FilaNueva(Strings2.GetString(32331)) = Lector2(Strings2.GetString(83926))

                End If
            End If

            FilaNueva(Strings2.GetString(51554)) = Lector2(Strings2.GetString(62301))
            FilaNueva(Strings2.GetString(44917)) = Lector2(Strings2.GetString(83935))

            FilaNueva(Strings2.GetString(35984)) = Lector2(Strings2.GetString(83952))
            FilaNueva(Strings2.GetString(36028)) = Lector2(Strings2.GetString(38507))

            FilaNueva(Strings2.GetString(38647)) = Lector2(Strings2.GetString(62358))
            FilaNueva(Strings2.GetString(38554)) = Lector2(Strings2.GetString(62392))

            FilaNueva(Strings2.GetString(38488)) = Lector2(Strings2.GetString(62415))
            FilaNueva(Strings2.GetString(38524)) = (Lector2(Strings2.GetString(62415)))

            If ExtraFilter.Contains(Strings2.GetString(50529)) Or ExtraFilter.Contains(Strings2.GetString(50550)) Then

                Dim encon As Double = 0
                Dim encarrec As String = ConnectionCheck.BuscaPrecio(QueryDatabase, CLng(Lector2(Strings2.GetString(62415))), Lector2(Strings2.GetString(51707)).ToString(), encon)
                FilaNueva(Strings2.GetString(51554)) = Lector2(Strings2.GetString(62301)) & Strings2.GetString(35919) & encarrec

                If Not IsDBNull(Lector2(Strings2.GetString(51707))) Then
                    If (Lector2(Strings2.GetString(51707))).ToString.Length > 0 And (Lector2(Strings2.GetString(51707))) <> Strings2.GetString(51742) Then
                        FilaNueva(Strings2.GetString(38647)) = encon
                    End If
                End If
                FilaNueva(Strings2.GetString(38524)) = (Lector2(Strings2.GetString(62415))) & (Lector2(Strings2.GetString(51707)))

            End If

            dtArtAprob.Rows.Add(FilaNueva)

        Loop


        ' Both branches use the same prefix, so here the marker changes only the per-row handling,
        ' not the query.
        strConsulta2 = Strings2.GetString(86491) & Format(_startDate, _dateFormat) & Strings2.GetString(31466) & Format(_endDate, _dateFormat) & Strings2.GetString(40069)
        If ExtraFilter.Contains(Strings2.GetString(50529)) Or ExtraFilter.Contains(Strings2.GetString(50550)) Then
            strConsulta2 = Strings2.GetString(86491) & Format(_startDate, _dateFormat) & Strings2.GetString(31466) & Format(_endDate, _dateFormat) & Strings2.GetString(40069)
        End If

        strConsulta2 = strConsulta2 & Strings2.GetString(83791)

        If _idClienteDesde > -1 Then
            strConsulta2 = strConsulta2 & Strings2.GetString(83826) & CStr(_idClienteDesde)
        End If

        If SearchFilter <> "" Then
            strConsulta2 = strConsulta2 & Strings2.GetString(42081) & EscaparTexto(SearchFilter) & Strings2.GetString(67723) & EscaparTexto(SearchFilter) & Strings2.GetString(62131) & EscaparTexto(SearchFilter) & Strings2.GetString(83873) & EscaparTexto(SearchFilter) & Strings2.GetString(31543)
        End If

        Lector2 = QueryDatabase.ConsultaBD_DataTableReader(strConsulta2)

        Do While Lector2.Read

            FilaNueva = dtArtAprob.NewRow()


            FilaNueva(Strings2.GetString(32331)) = Lector2(Strings2.GetString(62249))
            If Not IsDBNull(Lector2(Strings2.GetString(83926))) Then
                If (Lector2(Strings2.GetString(83926))).ToString.Length > 0 Then
                    FilaNueva(Strings2.GetString(32331)) = Lector2(Strings2.GetString(83926))

                End If
            End If

            FilaNueva(Strings2.GetString(51554)) = Lector2(Strings2.GetString(62301))
            FilaNueva(Strings2.GetString(44917)) = Lector2(Strings2.GetString(83935))

            FilaNueva(Strings2.GetString(35984)) = Lector2(Strings2.GetString(83952))
            ' This pass negates this value and the one two lines below, so 3 becomes -3. The other
            ' columns are copied as in the earlier passes.
            FilaNueva(Strings2.GetString(36028)) = -Lector2(Strings2.GetString(38507))

            FilaNueva(Strings2.GetString(38647)) = Lector2(Strings2.GetString(62358))
            FilaNueva(Strings2.GetString(38554)) = -Lector2(Strings2.GetString(62392))

            FilaNueva(Strings2.GetString(38488)) = Lector2(Strings2.GetString(62415))
            FilaNueva(Strings2.GetString(38524)) = (Lector2(Strings2.GetString(62415)))

            If ExtraFilter.Contains(Strings2.GetString(50529)) Or ExtraFilter.Contains(Strings2.GetString(50550)) Then

                Dim encon As Double = 0
                Dim encarrec As String = ConnectionCheck.BuscaPrecio(QueryDatabase, CLng(Lector2(Strings2.GetString(62415))), Lector2(Strings2.GetString(51707)).ToString(), encon)
                FilaNueva(Strings2.GetString(51554)) = Lector2(Strings2.GetString(62301)) & Strings2.GetString(35919) & encarrec

                If Not IsDBNull(Lector2(Strings2.GetString(51707))) Then
                    If (Lector2(Strings2.GetString(51707))).ToString.Length > 0 And (Lector2(Strings2.GetString(51707))) <> Strings2.GetString(51742) Then
                        FilaNueva(Strings2.GetString(38647)) = encon
                    End If
                End If
                FilaNueva(Strings2.GetString(38524)) = (Lector2(Strings2.GetString(62415))) & (Lector2(Strings2.GetString(51707)))

            End If

            dtArtAprob.Rows.Add(FilaNueva)

        Loop

        ' This is the only write of the table, after all three passes, so an earlier exception
        ' leaves this run's rows unsaved.
        Dim resUpd As Integer = miAdaptador.Update(dtArtAprob)


        ' This record is written after the Update with ReportTitle and espacio. The IncludeDetails
        ' statement below embeds the escaped search text.
        Dim numRegB2 As Integer = WriteDatabase.GrabacionBD(Strings2.GetString(67792) & ReportTitle & Strings2.GetString(67851) & espacio & Strings2.GetString(31543))

        If IncludeDetails Then
            WriteDatabase.GrabacionBD(Strings2.GetString(67876) & EscaparTexto(SearchFilter) & Strings2.GetString(31543))
        End If

        ' Dates here use the current culture's short format rather than _dateFormat.
        WriteDatabase.GrabacionBD(Strings2.GetString(81151) & _startDate.ToShortDateString() & Strings2.GetString(40004) & _endDate.ToShortDateString() & Strings2.GetString(40069))

    End Sub

    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a quoted SQL literal, so it's becomes
    ''' it''s. Nothing is returned as Nothing instead of throwing.
    ''' </summary>
    Private Shared Function EscaparTexto(ByVal texto As String) As String
        If texto Is Nothing Then Return texto
        Return texto.Replace("'", "''")
    End Function

End Class
