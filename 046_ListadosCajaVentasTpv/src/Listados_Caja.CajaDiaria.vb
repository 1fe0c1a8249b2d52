' Builds a daily cash report into local tables by reading sales, returns, cash movements and
' balances for the range DateFrom to DateTo from _database and writing the results into
' _localDatabase. Each source query becomes rows of a DataTable read from the local database, and
' while those rows are built, running totals are kept in local variables. One Update then inserts
' every added row. After that the totals, a header and an optional series line are written as
' statements, and a second local table is filled the same way. Detail lines for some installation
' types follow, and sum statements close the method. The filter fields (_seriesFilter,
' _filterBySeries, _cashRegisterId, _installationType, impuestoincluido) are read at each step,
' and the totals are written only after every loop has added to them.
Imports Utilidades
Imports CajaHelpers

Partial Public Class Listados_Caja

    ''' <summary>
    ''' Everything is built in one pass, and the order of the blocks sets the order in which rows
    ''' are added to the queue table. The totals written at the end depend on every earlier loop
    ''' having run, so a new source of rows must be inserted before the Update and the total
    ''' statements if it is meant to count. All SQL is assembled by concatenating resource texts
    ''' with formatted dates and the filter values.
    ''' </summary>
    Public Sub CrearListadoCajaDiariaGeneral()

        Dim sSql As String = ""
        Dim oDatos2 As DataTableReader
        ' Set only in the single-day case, from the opening record. It stays 0 when DateFrom and
        ' DateTo differ or when that query returns nothing.
        Dim TotalArqueoCaja As Double = 0
        ' Counts source records read in the return, second sales and movement loops, not rows
        ' written. A record that yields two rows still adds 1, and a record that yields none still
        ' adds 1.
        Dim contador_filas As Long = 0
        ' The "effective" subtotal first sums amounts of the first group of type codes and, after
        ' all loops, also takes both payment totals.
        Dim Totalefectivo As Double = 0
        ' Despite its name, this sums the field read through resource 15158 for the first group of
        ' type codes, and it is written on its own at the end.
        Dim totaltarj As Double = 0
        Dim TotIngresos As Double = 0
        Dim TotGastos As Double = 0
        Dim TotPagosEfectivoRealizados As Double = 0
        Dim TotPagosTarjetasRealizados As Double = 0
        Dim TotAnterior As Double = 0
        Dim TotalPagosRealizados As Double = 0
        Dim RestanteTotales As Double = 0

        ' Runs on the local database before the queue table is read, so the Fill below sees the
        ' local table in the state this statement leaves it.
        _localDatabase.GrabacionBD(StringResources.GetString(121))

        Dim tb_cola_movimientoscajas As New DataTable
        ' The adapter is given a connection string rather than an open connection, so Fill and
        ' Update each open and close their own connection to the local database.
        Dim ObjTbl1 As New OleDb.OleDbDataAdapter(StringResources.GetString(166), _localConnectionString)

        Dim delCmd As New OleDb.OleDbCommandBuilder(ObjTbl1)
        ' Only the insert command is set. Every row this method adds comes from NewRow and
        ' Rows.Add, so it is in Added state, and Update sends each one as an insert built from the
        ' column names.
        ObjTbl1.InsertCommand = delCmd.GetInsertCommand(True)
        ' Fill supplies the column schema that NewRow relies on. Each column name used below must
        ' exist in the table the resource 166 query reads, or the assignment throws.
        ObjTbl1.Fill(tb_cola_movimientoscajas)

        Dim fila_datos_2 As DataRow
        ' The opening row is built only for a single-day report. A range of days gets no such row
        ' and leaves TotalArqueoCaja at 0.
        If DateFrom = DateTo Then
            ' The date is formatted with _dateFormat between resource texts. The series clause is
            ' added only when _seriesFilter is not empty, with the series value placed between the
            ' resource 5648 and 1098 texts.
            sSql = StringResources.GetString(5224) & Format(DateFrom, _dateFormat) & StringResources.GetString(1036) &
                IIf(_seriesFilter <> "", StringResources.GetString(5648) & _seriesFilter & StringResources.GetString(1098), "")
            ' A _cashRegisterId of -1 or lower leaves out the register clause, so records from
            ' every register are read.
            If _cashRegisterId > -1 Then sSql = sSql & StringResources.GetString(5713) & _cashRegisterId & StringResources.GetString(1098)

            oDatos2 = _database.ConsultaBD_DataTableReader(sSql)

            ' Only the first record is used, so at most one opening row is added however many the
            ' query returns.
            If oDatos2.Read Then
                fila_datos_2 = tb_cola_movimientoscajas.NewRow()

                ' Every column first gets a blank or zero, and some are then overwritten below.
                ' The final values of columns 5868, 4404 and 5913 come from the query, and the
                ' others stay as placeholders.
                fila_datos_2(StringResources.GetString(5774)) = DateFrom.ToShortDateString
                fila_datos_2(StringResources.GetString(4360)) = 0
                fila_datos_2(StringResources.GetString(5787)) = 0
                fila_datos_2(StringResources.GetString(5802)) = ""
                fila_datos_2(StringResources.GetString(5815)) = ""
                fila_datos_2(StringResources.GetString(5830)) = StringResources.GetString(5843)
                fila_datos_2(StringResources.GetString(5868)) = ""
                fila_datos_2(StringResources.GetString(5881)) = ""
                fila_datos_2(StringResources.GetString(4456)) = ""
                fila_datos_2(StringResources.GetString(4404)) = 0
                fila_datos_2(StringResources.GetString(5894)) = 0
                fila_datos_2(StringResources.GetString(5913)) = 0
                fila_datos_2(StringResources.GetString(1884)) = StringResources.GetString(5932)
                fila_datos_2(StringResources.GetString(1912)) = StringResources.GetString(5843)
                ' These three assignments replace the placeholders set a few lines above. Base and
                ' total both take the value under resource 5958.
                fila_datos_2(StringResources.GetString(5868)) = oDatos2(StringResources.GetString(5935))
                fila_datos_2(StringResources.GetString(4404)) = oDatos2(StringResources.GetString(5958))
                fila_datos_2(StringResources.GetString(5913)) = oDatos2(StringResources.GetString(5958))
                ' Kept for the total statement written after the Update, which writes it whether
                ' or not the row was added.
                TotalArqueoCaja = oDatos2(StringResources.GetString(5958))

                tb_cola_movimientoscajas.Rows.Add(fila_datos_2)
            End If
        End If

        ' The main sales query uses the date range joined by resource 1021 and closed by resource
        ' 7637. The series and register clauses use different resource texts (7640 and 7713) from
        ' the opening query, and resource 7778 always ends the statement.
        sSql = StringResources.GetString(27440) & Format(DateFrom, _dateFormat) & StringResources.GetString(1021) & Format(DateTo, _dateFormat) & StringResources.GetString(7637) &
            IIf(_seriesFilter <> "", StringResources.GetString(7640) & _seriesFilter & StringResources.GetString(1098), "") &
            IIf(_cashRegisterId > -1, StringResources.GetString(7713) & _cashRegisterId & StringResources.GetString(1098), "") &
            StringResources.GetString(7778)

        oDatos2 = _database.ConsultaBD_DataTableReader(sSql)

        ' Each record yields exactly one queue row. The later blocks inside the loop only rewrite
        ' or extend its columns before it is added.
        Do While oDatos2.Read
            fila_datos_2 = tb_cola_movimientoscajas.NewRow
            fila_datos_2(StringResources.GetString(5774)) = oDatos2(StringResources.GetString(7878))
            fila_datos_2(StringResources.GetString(4360)) = oDatos2(StringResources.GetString(7899))
            fila_datos_2(StringResources.GetString(5787)) = oDatos2(StringResources.GetString(7899))
            ' Trim makes a field of only spaces count as empty, so such a record shows the
            ' resource 7912 text instead of blanks.
            fila_datos_2(StringResources.GetString(5802)) = IIf(oDatos2(StringResources.GetString(1767)).ToString.Trim = "", StringResources.GetString(7912), oDatos2(StringResources.GetString(1767)))
            ' ToString turns DBNull into an empty string, so a null field is stored as "" rather
            ' than DBNull.
            fila_datos_2(StringResources.GetString(5815)) = IIf(oDatos2(StringResources.GetString(7929)).ToString.Length = 0, "", oDatos2(StringResources.GetString(7929)))
            ' The description joins the resource 15158 field, the separator text and the resource
            ' 11984 field. Later steps may replace it or append suffixes to it.
            fila_datos_2(StringResources.GetString(5830)) = oDatos2(StringResources.GetString(15158)) & StringResources.GetString(15175) & oDatos2(StringResources.GetString(11984))
            fila_datos_2(StringResources.GetString(5868)) = oDatos2(StringResources.GetString(15182))
            ' A value of -1 in the resource 15211 field switches the payment column to the text
            ' that GetMultiplePaymentText builds from the record's keys and type code.
            If oDatos2(StringResources.GetString(15211)) = -1 Then fila_datos_2(StringResources.GetString(5868)) = CajaQueries.GetMultiplePaymentText(_database, oDatos2(StringResources.GetString(8320)), oDatos2(StringResources.GetString(15234)), oDatos2(StringResources.GetString(15247)), False)
            fila_datos_2(StringResources.GetString(5881)) = oDatos2(StringResources.GetString(7967))

            ' Both fields are checked for DBNull before they are compared, because And evaluates
            ' both sides. Keeping the numeric test in a nested If means it never sees a null.
            If Not IsDBNull(oDatos2(StringResources.GetString(8048))) And Not IsDBNull(oDatos2(StringResources.GetString(8083))) Then
                If (oDatos2(StringResources.GetString(8048)) > 0 And oDatos2(StringResources.GetString(8083)) > 0) Then fila_datos_2(StringResources.GetString(5881)) = StringResources.GetString(8092)
            End If
            If Not IsDBNull(oDatos2(StringResources.GetString(8103))) And Not IsDBNull(oDatos2(StringResources.GetString(8083))) Then
                If (oDatos2(StringResources.GetString(8103)) > 0 And oDatos2(StringResources.GetString(8083)) > 0) Then fila_datos_2(StringResources.GetString(5881)) = StringResources.GetString(8092)
            End If
            fila_datos_2(StringResources.GetString(4456)) = oDatos2(StringResources.GetString(8083))
            ' For example, an amount of 121 with taxes of 21 and 0 gives, when tax is included,
            ' base 100, tax 21 and total 121. When tax is not included, it gives base 121, tax 21
            ' and total 142.
            If impuestoincluido Then
                fila_datos_2(StringResources.GetString(4404)) = oDatos2(StringResources.GetString(8138)) - (oDatos2(StringResources.GetString(8151)) + oDatos2(StringResources.GetString(8168)))
                fila_datos_2(StringResources.GetString(5894)) = oDatos2(StringResources.GetString(8151)) + oDatos2(StringResources.GetString(8168))
                fila_datos_2(StringResources.GetString(5913)) = oDatos2(StringResources.GetString(8138))
            Else
                fila_datos_2(StringResources.GetString(4404)) = oDatos2(StringResources.GetString(8138))
                fila_datos_2(StringResources.GetString(5894)) = oDatos2(StringResources.GetString(8151)) + oDatos2(StringResources.GetString(8168))
                fila_datos_2(StringResources.GetString(5913)) = oDatos2(StringResources.GetString(8138)) + (oDatos2(StringResources.GetString(8151)) + oDatos2(StringResources.GetString(8168)))
            End If

            ' The first Select adds to the running totals by the type code in the resource 15247
            ' field. A code matches at most one Case, and a code not listed changes no total.
            Select Case oDatos2(StringResources.GetString(15247))
                Case StringResources.GetString(15268), StringResources.GetString(15271), StringResources.GetString(15274)
                    ' Records whose resource 15234 field equals 2 are left out of both the
                    ' effective subtotal and the units sum, although their row is still added.
                    If oDatos2(StringResources.GetString(15234)) <> 2 Then
                        Totalefectivo = Totalefectivo + oDatos2(StringResources.GetString(8138))
                        totaltarj = totaltarj + 1 * oDatos2(StringResources.GetString(15158))
                    End If
                ' For this code, the amount goes to income and the cost goes to expenses, where
                ' cost is the unit or variant cost multiplied by the resource 15158 field.
                Case StringResources.GetString(15279)
                    TotIngresos = TotIngresos + oDatos2(StringResources.GetString(8138))
                    ' Installation types containing any of the three resource texts look up cost
                    ' per variant. All others use the plain unit cost by code.
                    If _installationType.Contains(StringResources.GetString(8261)) Or _installationType.Contains(StringResources.GetString(8282)) Or _installationType.Contains(StringResources.GetString(8301)) Then
                        ' A null variant field is replaced by the resource 15317 text before the
                        ' lookup.
                        TotGastos = TotGastos + CajaQueries.GetVariantCost(_database, oDatos2(StringResources.GetString(15234)), IIf(IsDBNull(oDatos2(StringResources.GetString(15282))), StringResources.GetString(15317), oDatos2(StringResources.GetString(15282)))) * oDatos2(StringResources.GetString(15158))
                    Else
                        TotGastos = TotGastos + CajaQueries.GetUnitCost(_database, oDatos2(StringResources.GetString(15234))) * oDatos2(StringResources.GetString(15158))
                    End If
                ' Codes 15322, 15325 and 15330 add to the cash payment total, and 15337 adds to
                ' the card payment total. Both totals are folded into the effective subtotal after
                ' all loops.
                Case StringResources.GetString(15322), StringResources.GetString(15325), StringResources.GetString(15330)
                    TotPagosEfectivoRealizados = TotPagosEfectivoRealizados + oDatos2(StringResources.GetString(8138))
                Case StringResources.GetString(15337)
                    TotPagosTarjetasRealizados = TotPagosTarjetasRealizados + oDatos2(StringResources.GetString(8138))
            End Select

            ' The second Select on the same type code sets the group columns 1884 and 1912. For
            ' some codes it also rewrites the description, so a record can count in a total and
            ' still be grouped differently.
            Select Case oDatos2(StringResources.GetString(15247))
                Case StringResources.GetString(15279), StringResources.GetString(15322), StringResources.GetString(15268), StringResources.GetString(15274), StringResources.GetString(15330), StringResources.GetString(29012), StringResources.GetString(15337), StringResources.GetString(29023), StringResources.GetString(29030)
                    fila_datos_2(StringResources.GetString(1884)) = StringResources.GetString(29035)
                    fila_datos_2(StringResources.GetString(1912)) = StringResources.GetString(7845)
                    ' For codes 15274 and 15330, the resource 29038 text is inserted between the
                    ' separator and the resource 11984 field.
                    If (oDatos2(StringResources.GetString(15247)) = StringResources.GetString(15274) Or oDatos2(StringResources.GetString(15247)) = StringResources.GetString(15330)) Then fila_datos_2(StringResources.GetString(5830)) = oDatos2(StringResources.GetString(15158)) & StringResources.GetString(15175) & StringResources.GetString(29038) & oDatos2(StringResources.GetString(11984))
                    If oDatos2(StringResources.GetString(15247)) = StringResources.GetString(29012) Then fila_datos_2(StringResources.GetString(5830)) = oDatos2(StringResources.GetString(15158)) & StringResources.GetString(15175) & StringResources.GetString(29061) & oDatos2(StringResources.GetString(11984))
                    If oDatos2(StringResources.GetString(15247)) = StringResources.GetString(15337) Then fila_datos_2(StringResources.GetString(5830)) = StringResources.GetString(29092) & oDatos2(StringResources.GetString(11984))
                    If oDatos2(StringResources.GetString(15247)) = StringResources.GetString(29023) Then fila_datos_2(StringResources.GetString(5830)) = StringResources.GetString(29115) & oDatos2(StringResources.GetString(11984))
                Case StringResources.GetString(15271), StringResources.GetString(15325)
                    fila_datos_2(StringResources.GetString(1884)) = StringResources.GetString(29158)
                    fila_datos_2(StringResources.GetString(1912)) = StringResources.GetString(29161)
                    ' These codes use the document number that GetDocumentNumber returns for the
                    ' resource 7899 field in place of the quantity part of the description.
                    fila_datos_2(StringResources.GetString(5830)) = CajaQueries.GetDocumentNumber(_database, oDatos2(StringResources.GetString(7899))) & StringResources.GetString(29192) & oDatos2(StringResources.GetString(11984))
            End Select

            ' This runs after the Select, so a resource 8083 value of 4 replaces whatever
            ' description was set above.
            If oDatos2(StringResources.GetString(8083)) = 4 Then fila_datos_2(StringResources.GetString(5830)) = StringResources.GetString(11953) & oDatos2(StringResources.GetString(11984))
            ' The resource 18693 code overrides both the group columns and the description,
            ' whatever the earlier Selects chose.
            If oDatos2(StringResources.GetString(15247)) = StringResources.GetString(18693) Then
                fila_datos_2(StringResources.GetString(1884)) = StringResources.GetString(29035)
                fila_datos_2(StringResources.GetString(1912)) = StringResources.GetString(7845)
                fila_datos_2(StringResources.GetString(5830)) = StringResources.GetString(18698) & oDatos2(StringResources.GetString(11984))
            End If

            ' The kit check runs only for the listed installation types. For any other type the
            ' description is never given the kit suffix.
            If _installationType = StringResources.GetString(8189) Or _installationType = StringResources.GetString(8196) Or _installationType.Contains(StringResources.GetString(8217)) Or _installationType.Contains(StringResources.GetString(8242)) Or _installationType.Contains(StringResources.GetString(8261)) Or _installationType.Contains(StringResources.GetString(8282)) Or _installationType.Contains(StringResources.GetString(8301)) Then
                If CajaQueries.HasKit(_database, oDatos2(StringResources.GetString(8320))) Then fila_datos_2(StringResources.GetString(5830)) = fila_datos_2(StringResources.GetString(5830)) & StringResources.GetString(8333)
            End If
            ' The suffixes are appended after all replacements so that they survive. If both
            ' checks pass, a description "X" becomes "X" followed by the 8333 text and then the
            ' 8372 text.
            If Not IsDBNull(oDatos2(StringResources.GetString(8048))) And Not IsDBNull(oDatos2(StringResources.GetString(8083))) Then
                If (oDatos2(StringResources.GetString(8048)) > 0 And oDatos2(StringResources.GetString(8083)) > 0) Then fila_datos_2(StringResources.GetString(5830)) = fila_datos_2(StringResources.GetString(5830)) & StringResources.GetString(8333)
            End If
            If Not IsDBNull(oDatos2(StringResources.GetString(8103))) And Not IsDBNull(oDatos2(StringResources.GetString(8083))) Then
                If (oDatos2(StringResources.GetString(8103)) > 0 And oDatos2(StringResources.GetString(8083)) > 0) Then fila_datos_2(StringResources.GetString(5830)) = fila_datos_2(StringResources.GetString(5830)) & StringResources.GetString(8372)
            End If
            tb_cola_movimientoscajas.Rows.Add(fila_datos_2)
        Loop
        ' The reader is closed before oDatos2 is reused for the next query.
        oDatos2.Close()

        ' Built with the same date, series and register clauses as the main sales query but a
        ' different leading text. Each record here can add a return row, a negative row, both or
        ' neither.
        sSql = StringResources.GetString(8405) & Format(DateFrom, _dateFormat) & StringResources.GetString(1021) & Format(DateTo, _dateFormat) & StringResources.GetString(7637) &
            IIf(_seriesFilter <> "", StringResources.GetString(7640) & _seriesFilter & StringResources.GetString(1098), "") &
            IIf(_cashRegisterId > -1, StringResources.GetString(7713) & _cashRegisterId & StringResources.GetString(1098), "") &
            StringResources.GetString(7778)

        oDatos2 = _database.ConsultaBD_DataTableReader(sSql)

        Do While oDatos2.Read
            contador_filas = contador_filas + 1
            Dim importeDevolucion As Double = 0
            ' The variable is declared with an initializer inside the loop, so it is reset to 0
            ' for each record before the call fills it by reference. A row is added only when the
            ' call returns True.
            If CajaQueries.TryGetReturnAmount(_database, oDatos2(StringResources.GetString(8320)), importeDevolucion, False) Then
                fila_datos_2 = tb_cola_movimientoscajas.NewRow
                fila_datos_2(StringResources.GetString(5774)) = oDatos2(StringResources.GetString(7878))
                fila_datos_2(StringResources.GetString(4360)) = oDatos2(StringResources.GetString(8320))
                fila_datos_2(StringResources.GetString(5787)) = oDatos2(StringResources.GetString(8320))
                fila_datos_2(StringResources.GetString(5802)) = IIf(oDatos2(StringResources.GetString(1767)).ToString.Trim = "", StringResources.GetString(7912), oDatos2(StringResources.GetString(1767)))
                fila_datos_2(StringResources.GetString(5815)) = IIf(oDatos2(StringResources.GetString(7929)).ToString.Length = 0, "", oDatos2(StringResources.GetString(7929)))
                fila_datos_2(StringResources.GetString(5830)) = StringResources.GetString(9707)
                fila_datos_2(StringResources.GetString(5868)) = oDatos2(StringResources.GetString(7950))
                fila_datos_2(StringResources.GetString(5881)) = oDatos2(StringResources.GetString(7967))
                fila_datos_2(StringResources.GetString(4456)) = oDatos2(StringResources.GetString(8083))
                fila_datos_2(StringResources.GetString(4404)) = 0
                fila_datos_2(StringResources.GetString(5894)) = 0
                ' Only the total column carries the returned amount, negated. For example, 12.5
                ' becomes -12.5, while base and tax stay 0.
                fila_datos_2(StringResources.GetString(5913)) = -importeDevolucion
                fila_datos_2(StringResources.GetString(1884)) = StringResources.GetString(9740)
                fila_datos_2(StringResources.GetString(1912)) = StringResources.GetString(9743)
                tb_cola_movimientoscajas.Rows.Add(fila_datos_2)
            End If
            ' A null field is skipped before the comparison, and a zero or negative value adds no
            ' row.
            If Not IsDBNull(oDatos2(StringResources.GetString(7992))) Then
                If oDatos2(StringResources.GetString(7992)) > 0 Then
                    fila_datos_2 = tb_cola_movimientoscajas.NewRow
                    fila_datos_2(StringResources.GetString(5774)) = oDatos2(StringResources.GetString(7878))
                    fila_datos_2(StringResources.GetString(4360)) = oDatos2(StringResources.GetString(8320))
                    fila_datos_2(StringResources.GetString(5787)) = oDatos2(StringResources.GetString(8320))
                    fila_datos_2(StringResources.GetString(5802)) = IIf(oDatos2(StringResources.GetString(1767)).ToString.Trim = "", StringResources.GetString(7912), oDatos2(StringResources.GetString(1767)))
                    fila_datos_2(StringResources.GetString(5815)) = IIf(oDatos2(StringResources.GetString(7929)).ToString.Length = 0, "", oDatos2(StringResources.GetString(7929)))
                    fila_datos_2(StringResources.GetString(5830)) = StringResources.GetString(9780)
                    fila_datos_2(StringResources.GetString(5868)) = oDatos2(StringResources.GetString(7950))
                    fila_datos_2(StringResources.GetString(5881)) = ""
                    fila_datos_2(StringResources.GetString(4456)) = StringResources.GetString(9833)
                    ' Base and total both take the negated value. For example, a field of 15 gives
                    ' -15 in both, with tax 0.
                    fila_datos_2(StringResources.GetString(4404)) = -oDatos2(StringResources.GetString(7992))
                    fila_datos_2(StringResources.GetString(5894)) = 0
                    fila_datos_2(StringResources.GetString(5913)) = -oDatos2(StringResources.GetString(7992))
                    fila_datos_2(StringResources.GetString(1884)) = StringResources.GetString(9836)
                    fila_datos_2(StringResources.GetString(1912)) = StringResources.GetString(9841)
                    tb_cola_movimientoscajas.Rows.Add(fila_datos_2)
                End If
            End If
        Loop
        oDatos2.Close()

        ' Rows are mapped exactly as in the main sales loop, but the series, register and closing
        ' clauses use resources 11626, 11703 and 11772.
        sSql = StringResources.GetString(29205) & Format(DateFrom, _dateFormat) & StringResources.GetString(1021) & Format(DateTo, _dateFormat) & StringResources.GetString(7637) &
            IIf(_seriesFilter <> "", StringResources.GetString(11626) & _seriesFilter & StringResources.GetString(1098), "") &
            IIf(_cashRegisterId > -1, StringResources.GetString(11703) & _cashRegisterId & StringResources.GetString(1098), "") &
            StringResources.GetString(11772)

        oDatos2 = _database.ConsultaBD_DataTableReader(sSql)

        Do While oDatos2.Read
            ' This loop counts its records in contador_filas, whereas the main sales loop does
            ' not.
            contador_filas = contador_filas + 1
            fila_datos_2 = tb_cola_movimientoscajas.NewRow
            fila_datos_2(StringResources.GetString(5774)) = oDatos2(StringResources.GetString(7878))
            fila_datos_2(StringResources.GetString(4360)) = oDatos2(StringResources.GetString(7899))
            fila_datos_2(StringResources.GetString(5787)) = oDatos2(StringResources.GetString(7899))
            fila_datos_2(StringResources.GetString(5802)) = IIf(oDatos2(StringResources.GetString(1767)).ToString.Trim = "", StringResources.GetString(7912), oDatos2(StringResources.GetString(1767)))
            fila_datos_2(StringResources.GetString(5815)) = IIf(oDatos2(StringResources.GetString(7929)).ToString.Length = 0, "", oDatos2(StringResources.GetString(7929)))
            fila_datos_2(StringResources.GetString(5830)) = oDatos2(StringResources.GetString(15158)) & StringResources.GetString(15175) & oDatos2(StringResources.GetString(11984))
            fila_datos_2(StringResources.GetString(5868)) = oDatos2(StringResources.GetString(15182))
            If oDatos2(StringResources.GetString(15211)) = -1 Then fila_datos_2(StringResources.GetString(5868)) = CajaQueries.GetMultiplePaymentText(_database, oDatos2(StringResources.GetString(8320)), oDatos2(StringResources.GetString(15234)), oDatos2(StringResources.GetString(15247)), False)
            fila_datos_2(StringResources.GetString(5881)) = oDatos2(StringResources.GetString(7967))

            If Not IsDBNull(oDatos2(StringResources.GetString(8048))) And Not IsDBNull(oDatos2(StringResources.GetString(8083))) Then
                If (oDatos2(StringResources.GetString(8048)) > 0 And oDatos2(StringResources.GetString(8083)) > 0) Then fila_datos_2(StringResources.GetString(5881)) = StringResources.GetString(8092)
            End If
            If Not IsDBNull(oDatos2(StringResources.GetString(8103))) And Not IsDBNull(oDatos2(StringResources.GetString(8083))) Then
                If (oDatos2(StringResources.GetString(8103)) > 0 And oDatos2(StringResources.GetString(8083)) > 0) Then fila_datos_2(StringResources.GetString(5881)) = StringResources.GetString(8092)
            End If
            fila_datos_2(StringResources.GetString(4456)) = oDatos2(StringResources.GetString(8083))
            If impuestoincluido Then
                fila_datos_2(StringResources.GetString(4404)) = oDatos2(StringResources.GetString(8138)) - (oDatos2(StringResources.GetString(8151)) + oDatos2(StringResources.GetString(8168)))
                fila_datos_2(StringResources.GetString(5894)) = oDatos2(StringResources.GetString(8151)) + oDatos2(StringResources.GetString(8168))
                fila_datos_2(StringResources.GetString(5913)) = oDatos2(StringResources.GetString(8138))
            Else
                fila_datos_2(StringResources.GetString(4404)) = oDatos2(StringResources.GetString(8138))
                fila_datos_2(StringResources.GetString(5894)) = oDatos2(StringResources.GetString(8151)) + oDatos2(StringResources.GetString(8168))
                fila_datos_2(StringResources.GetString(5913)) = oDatos2(StringResources.GetString(8138)) + (oDatos2(StringResources.GetString(8151)) + oDatos2(StringResources.GetString(8168)))
            End If

            ' The same accumulation rules as the main sales loop, so a type code is totalled the
            ' same way whichever query returned it.
            Select Case oDatos2(StringResources.GetString(15247))
                Case StringResources.GetString(15268), StringResources.GetString(15271), StringResources.GetString(15274)
                    If oDatos2(StringResources.GetString(15234)) <> 2 Then
                        Totalefectivo = Totalefectivo + oDatos2(StringResources.GetString(8138))
                        totaltarj = totaltarj + 1 * oDatos2(StringResources.GetString(15158))
                    End If
                Case StringResources.GetString(15279)
                    TotIngresos = TotIngresos + oDatos2(StringResources.GetString(8138))
                    If _installationType.Contains(StringResources.GetString(8261)) Or _installationType.Contains(StringResources.GetString(8282)) Or _installationType.Contains(StringResources.GetString(8301)) Then
                        TotGastos = TotGastos + CajaQueries.GetVariantCost(_database, oDatos2(StringResources.GetString(15234)), IIf(IsDBNull(oDatos2(StringResources.GetString(15282))), StringResources.GetString(15317), oDatos2(StringResources.GetString(15282)))) * oDatos2(StringResources.GetString(15158))
                    Else
                        TotGastos = TotGastos + CajaQueries.GetUnitCost(_database, oDatos2(StringResources.GetString(15234))) * oDatos2(StringResources.GetString(15158))
                    End If
                Case StringResources.GetString(15322), StringResources.GetString(15325), StringResources.GetString(15330)
                    TotPagosEfectivoRealizados = TotPagosEfectivoRealizados + oDatos2(StringResources.GetString(8138))
                Case StringResources.GetString(15337)
                    TotPagosTarjetasRealizados = TotPagosTarjetasRealizados + oDatos2(StringResources.GetString(8138))
            End Select

            Select Case oDatos2(StringResources.GetString(15247))
                Case StringResources.GetString(15279), StringResources.GetString(15322), StringResources.GetString(15268), StringResources.GetString(15274), StringResources.GetString(15330), StringResources.GetString(29012), StringResources.GetString(15337), StringResources.GetString(29023), StringResources.GetString(29030)
                    fila_datos_2(StringResources.GetString(1884)) = StringResources.GetString(29035)
                    fila_datos_2(StringResources.GetString(1912)) = StringResources.GetString(7845)
                    If (oDatos2(StringResources.GetString(15247)) = StringResources.GetString(15274) Or oDatos2(StringResources.GetString(15247)) = StringResources.GetString(15330)) Then fila_datos_2(StringResources.GetString(5830)) = oDatos2(StringResources.GetString(15158)) & StringResources.GetString(15175) & StringResources.GetString(29038) & oDatos2(StringResources.GetString(11984))
                    If oDatos2(StringResources.GetString(15247)) = StringResources.GetString(29012) Then fila_datos_2(StringResources.GetString(5830)) = oDatos2(StringResources.GetString(15158)) & StringResources.GetString(15175) & StringResources.GetString(29061) & oDatos2(StringResources.GetString(11984))
                    If oDatos2(StringResources.GetString(15247)) = StringResources.GetString(15337) Then fila_datos_2(StringResources.GetString(5830)) = StringResources.GetString(29092) & oDatos2(StringResources.GetString(11984))
                    If oDatos2(StringResources.GetString(15247)) = StringResources.GetString(29023) Then fila_datos_2(StringResources.GetString(5830)) = StringResources.GetString(29115) & oDatos2(StringResources.GetString(11984))
                Case StringResources.GetString(15271), StringResources.GetString(15325)
                    fila_datos_2(StringResources.GetString(1884)) = StringResources.GetString(29158)
                    fila_datos_2(StringResources.GetString(1912)) = StringResources.GetString(29161)
                    fila_datos_2(StringResources.GetString(5830)) = CajaQueries.GetDocumentNumber(_database, oDatos2(StringResources.GetString(7899))) & StringResources.GetString(29192) & oDatos2(StringResources.GetString(11984))
            End Select

            If oDatos2(StringResources.GetString(8083)) = 4 Then fila_datos_2(StringResources.GetString(5830)) = StringResources.GetString(11953) & oDatos2(StringResources.GetString(11984))
            If oDatos2(StringResources.GetString(15247)) = StringResources.GetString(18693) Then
                fila_datos_2(StringResources.GetString(1884)) = StringResources.GetString(29035)
                fila_datos_2(StringResources.GetString(1912)) = StringResources.GetString(7845)
                fila_datos_2(StringResources.GetString(5830)) = StringResources.GetString(18698) & oDatos2(StringResources.GetString(11984))
            End If

            If _installationType = StringResources.GetString(8189) Or _installationType = StringResources.GetString(8196) Or _installationType.Contains(StringResources.GetString(8217)) Or _installationType.Contains(StringResources.GetString(8242)) Or _installationType.Contains(StringResources.GetString(8261)) Or _installationType.Contains(StringResources.GetString(8282)) Or _installationType.Contains(StringResources.GetString(8301)) Then
                If CajaQueries.HasKit(_database, oDatos2(StringResources.GetString(8320))) Then fila_datos_2(StringResources.GetString(5830)) = fila_datos_2(StringResources.GetString(5830)) & StringResources.GetString(8333)
            End If
            If Not IsDBNull(oDatos2(StringResources.GetString(8048))) And Not IsDBNull(oDatos2(StringResources.GetString(8083))) Then
                If (oDatos2(StringResources.GetString(8048)) > 0 And oDatos2(StringResources.GetString(8083)) > 0) Then fila_datos_2(StringResources.GetString(5830)) = fila_datos_2(StringResources.GetString(5830)) & StringResources.GetString(8333)
            End If
            If Not IsDBNull(oDatos2(StringResources.GetString(8103))) And Not IsDBNull(oDatos2(StringResources.GetString(8083))) Then
                If (oDatos2(StringResources.GetString(8103)) > 0 And oDatos2(StringResources.GetString(8083)) > 0) Then fila_datos_2(StringResources.GetString(5830)) = fila_datos_2(StringResources.GetString(5830)) & StringResources.GetString(8372)
            End If
            tb_cola_movimientoscajas.Rows.Add(fila_datos_2)
        Loop
        oDatos2.Close()

        ' Pairs with the query at 708 in the same way that the query at 657 pairs with the main
        ' sales query. It shares the 11626, 11703 and 11772 clauses and adds the same return and
        ' negative rows.
        sSql = StringResources.GetString(12001) & Format(DateFrom, _dateFormat) & StringResources.GetString(1021) & Format(DateTo, _dateFormat) & StringResources.GetString(7637) &
            IIf(_seriesFilter <> "", StringResources.GetString(11626) & _seriesFilter & StringResources.GetString(1098), "") &
            IIf(_cashRegisterId > -1, StringResources.GetString(11703) & _cashRegisterId & StringResources.GetString(1098), "") &
            StringResources.GetString(11772)

        oDatos2 = _database.ConsultaBD_DataTableReader(sSql)

        Do While oDatos2.Read
            contador_filas = contador_filas + 1
            Dim importeDevolucion As Double = 0
            If CajaQueries.TryGetReturnAmount(_database, oDatos2(StringResources.GetString(8320)), importeDevolucion, False) Then
                fila_datos_2 = tb_cola_movimientoscajas.NewRow
                fila_datos_2(StringResources.GetString(5774)) = oDatos2(StringResources.GetString(7878))
                fila_datos_2(StringResources.GetString(4360)) = oDatos2(StringResources.GetString(8320))
                fila_datos_2(StringResources.GetString(5787)) = oDatos2(StringResources.GetString(8320))
                fila_datos_2(StringResources.GetString(5802)) = IIf(oDatos2(StringResources.GetString(1767)).ToString.Trim = "", StringResources.GetString(7912), oDatos2(StringResources.GetString(1767)))
                fila_datos_2(StringResources.GetString(5815)) = IIf(oDatos2(StringResources.GetString(7929)).ToString.Length = 0, "", oDatos2(StringResources.GetString(7929)))
                fila_datos_2(StringResources.GetString(5830)) = StringResources.GetString(9707)
                fila_datos_2(StringResources.GetString(5868)) = oDatos2(StringResources.GetString(7950))
                fila_datos_2(StringResources.GetString(5881)) = oDatos2(StringResources.GetString(7967))
                fila_datos_2(StringResources.GetString(4456)) = oDatos2(StringResources.GetString(8083))
                fila_datos_2(StringResources.GetString(4404)) = 0
                fila_datos_2(StringResources.GetString(5894)) = 0
                fila_datos_2(StringResources.GetString(5913)) = -importeDevolucion
                fila_datos_2(StringResources.GetString(1884)) = StringResources.GetString(9740)
                fila_datos_2(StringResources.GetString(1912)) = StringResources.GetString(9743)
                tb_cola_movimientoscajas.Rows.Add(fila_datos_2)
            End If
            If Not IsDBNull(oDatos2(StringResources.GetString(7992))) Then
                If oDatos2(StringResources.GetString(7992)) > 0 Then
                    fila_datos_2 = tb_cola_movimientoscajas.NewRow
                    fila_datos_2(StringResources.GetString(5774)) = oDatos2(StringResources.GetString(7878))
                    fila_datos_2(StringResources.GetString(4360)) = oDatos2(StringResources.GetString(8320))
                    fila_datos_2(StringResources.GetString(5787)) = oDatos2(StringResources.GetString(8320))
                    fila_datos_2(StringResources.GetString(5802)) = IIf(oDatos2(StringResources.GetString(1767)).ToString.Trim = "", StringResources.GetString(7912), oDatos2(StringResources.GetString(1767)))
                    fila_datos_2(StringResources.GetString(5815)) = IIf(oDatos2(StringResources.GetString(7929)).ToString.Length = 0, "", oDatos2(StringResources.GetString(7929)))
                    fila_datos_2(StringResources.GetString(5830)) = StringResources.GetString(9780)
                    fila_datos_2(StringResources.GetString(5868)) = oDatos2(StringResources.GetString(7950))
                    fila_datos_2(StringResources.GetString(5881)) = ""
                    fila_datos_2(StringResources.GetString(4456)) = StringResources.GetString(9833)
                    fila_datos_2(StringResources.GetString(4404)) = -oDatos2(StringResources.GetString(7992))
                    fila_datos_2(StringResources.GetString(5894)) = 0
                    fila_datos_2(StringResources.GetString(5913)) = -oDatos2(StringResources.GetString(7992))
                    fila_datos_2(StringResources.GetString(1884)) = StringResources.GetString(9836)
                    fila_datos_2(StringResources.GetString(1912)) = StringResources.GetString(9841)
                    tb_cola_movimientoscajas.Rows.Add(fila_datos_2)
                End If
            End If
        Loop
        oDatos2.Close()

        Dim oDatos As DataTableReader
        ' Movement rows, with their own nested line query, are read only when _includeMovements is
        ' set.
        If _includeMovements Then
            ' The date range appears twice in this statement, between resources 14625 and 14746.
            ' The register clause is added only for a _cashRegisterId above -1.
            sSql = StringResources.GetString(13347) & Format(DateFrom, _dateFormat) & StringResources.GetString(1021) & Format(DateTo, _dateFormat) & StringResources.GetString(14625) &
                Format(DateFrom, _dateFormat) & StringResources.GetString(1021) & Format(DateTo, _dateFormat) & StringResources.GetString(14746) &
                IIf(_cashRegisterId > -1, StringResources.GetString(14755) & _cashRegisterId & StringResources.GetString(1098), "")

            ' Unlike the sales queries, the series clause here needs both _filterBySeries and a
            ' non-empty _seriesFilter, and it places the series value twice.
            If _filterBySeries And _seriesFilter <> "" Then
                sSql = sSql & StringResources.GetString(14844) & _seriesFilter & StringResources.GetString(14941) & _seriesFilter & StringResources.GetString(1098)
            End If

            ' The resource 15000 text is appended after every optional clause.
            sSql &= StringResources.GetString(15000)
            oDatos2 = _database.ConsultaBD_DataTableReader(sSql)

            Do While oDatos2.Read
                contador_filas = contador_filas + 1

                ' One nested query runs for each header record, keyed by appending that record's
                ' resource 7899 field to the resource 15033 text.
                sSql = StringResources.GetString(15033) & oDatos2(StringResources.GetString(7899))
                oDatos = _database.ConsultaBD_DataTableReader(sSql)

                Do While oDatos.Read
                    fila_datos_2 = tb_cola_movimientoscajas.NewRow()
                    ' A null resource 7878 date on the header falls back to its resource 1726
                    ' field.
                    If IsDBNull(oDatos2(StringResources.GetString(7878))) Then
                        fila_datos_2(StringResources.GetString(5774)) = oDatos2(StringResources.GetString(1726))
                    Else
                        fila_datos_2(StringResources.GetString(5774)) = oDatos2(StringResources.GetString(7878))
                    End If
                    fila_datos_2(StringResources.GetString(4360)) = oDatos2(StringResources.GetString(8320))
                    fila_datos_2(StringResources.GetString(5787)) = oDatos2(StringResources.GetString(8320))
                    fila_datos_2(StringResources.GetString(5802)) = IIf(oDatos2(StringResources.GetString(1767)).ToString.Trim = "", StringResources.GetString(7912), oDatos2(StringResources.GetString(1767)))
                    fila_datos_2(StringResources.GetString(5815)) = IIf(oDatos2(StringResources.GetString(7929)).ToString.Length = 0, "", oDatos2(StringResources.GetString(7929)))
                    ' Description, payment and amounts come from the line reader oDatos, while
                    ' customer, reference and type columns come from the header in oDatos2.
                    fila_datos_2(StringResources.GetString(5830)) = oDatos(StringResources.GetString(15158)) & StringResources.GetString(15175) & oDatos(StringResources.GetString(11984))
                    fila_datos_2(StringResources.GetString(5868)) = oDatos(StringResources.GetString(15182))
                    If oDatos(StringResources.GetString(15211)) = -1 Then fila_datos_2(StringResources.GetString(5868)) = CajaQueries.GetMultiplePaymentText(_database, oDatos2(StringResources.GetString(8320)), oDatos(StringResources.GetString(15234)), oDatos(StringResources.GetString(15247)), False)
                    fila_datos_2(StringResources.GetString(5881)) = oDatos2(StringResources.GetString(7967))
                    fila_datos_2(StringResources.GetString(4456)) = oDatos2(StringResources.GetString(8083))
                    If impuestoincluido Then
                        fila_datos_2(StringResources.GetString(4404)) = oDatos(StringResources.GetString(8138)) - (oDatos(StringResources.GetString(8151)) + oDatos(StringResources.GetString(8168)))
                        fila_datos_2(StringResources.GetString(5894)) = oDatos(StringResources.GetString(8151)) + oDatos(StringResources.GetString(8168))
                        fila_datos_2(StringResources.GetString(5913)) = oDatos(StringResources.GetString(8138))
                    Else
                        fila_datos_2(StringResources.GetString(4404)) = oDatos(StringResources.GetString(8138))
                        fila_datos_2(StringResources.GetString(5894)) = oDatos(StringResources.GetString(8151)) + oDatos(StringResources.GetString(8168))
                        fila_datos_2(StringResources.GetString(5913)) = oDatos(StringResources.GetString(8138)) + (oDatos(StringResources.GetString(8151)) + oDatos(StringResources.GetString(8168)))
                    End If

                    ' The same total rules are applied to each line. Here the group columns are
                    ' fixed below instead of being chosen by type code.
                    Select Case oDatos(StringResources.GetString(15247))
                        Case StringResources.GetString(15268), StringResources.GetString(15271), StringResources.GetString(15274)
                            If oDatos(StringResources.GetString(15234)) <> 2 Then
                                Totalefectivo = Totalefectivo + oDatos(StringResources.GetString(8138))
                                totaltarj = totaltarj + 1 * oDatos(StringResources.GetString(15158))
                            End If
                        Case StringResources.GetString(15279)
                            TotIngresos = TotIngresos + oDatos(StringResources.GetString(8138))
                            If _installationType.Contains(StringResources.GetString(8261)) Or _installationType.Contains(StringResources.GetString(8282)) Or _installationType.Contains(StringResources.GetString(8301)) Then
                                TotGastos = TotGastos + CajaQueries.GetVariantCost(_database, oDatos(StringResources.GetString(15234)), IIf(IsDBNull(oDatos(StringResources.GetString(15282))), StringResources.GetString(15317), oDatos(StringResources.GetString(15282)))) * oDatos(StringResources.GetString(15158))
                            Else
                                TotGastos = TotGastos + CajaQueries.GetUnitCost(_database, oDatos(StringResources.GetString(15234))) * oDatos(StringResources.GetString(15158))
                            End If
                        Case StringResources.GetString(15322), StringResources.GetString(15325), StringResources.GetString(15330)
                            TotPagosEfectivoRealizados = TotPagosEfectivoRealizados + oDatos(StringResources.GetString(8138))
                        Case StringResources.GetString(15337)
                            TotPagosTarjetasRealizados = TotPagosTarjetasRealizados + oDatos(StringResources.GetString(8138))
                    End Select

                    fila_datos_2(StringResources.GetString(1884)) = StringResources.GetString(15346)
                    fila_datos_2(StringResources.GetString(1912)) = StringResources.GetString(15349)
                    tb_cola_movimientoscajas.Rows.Add(fila_datos_2)
                Loop

                ' The return row is checked once per header, after all of its lines, so it follows
                ' those lines in the queue table.
                Dim importeDevolucion As Double = 0
                If CajaQueries.TryGetReturnAmount(_database, oDatos2(StringResources.GetString(8320)), importeDevolucion, False) Then
                    fila_datos_2 = tb_cola_movimientoscajas.NewRow
                    fila_datos_2(StringResources.GetString(5774)) = oDatos2(StringResources.GetString(7878))
                    fila_datos_2(StringResources.GetString(4360)) = oDatos2(StringResources.GetString(8320))
                    fila_datos_2(StringResources.GetString(5787)) = oDatos2(StringResources.GetString(8320))
                    fila_datos_2(StringResources.GetString(5802)) = IIf(oDatos2(StringResources.GetString(1767)).ToString.Trim = "", StringResources.GetString(7912), oDatos2(StringResources.GetString(1767)))
                    fila_datos_2(StringResources.GetString(5815)) = IIf(oDatos2(StringResources.GetString(7929)).ToString.Length = 0, "", oDatos2(StringResources.GetString(7929)))
                    fila_datos_2(StringResources.GetString(5830)) = StringResources.GetString(9707)
                    ' The payment column here comes from the resource 15390 field, whereas the
                    ' other return rows use resource 7950.
                    fila_datos_2(StringResources.GetString(5868)) = oDatos2(StringResources.GetString(15390))
                    fila_datos_2(StringResources.GetString(5881)) = oDatos2(StringResources.GetString(7967))
                    fila_datos_2(StringResources.GetString(4456)) = oDatos2(StringResources.GetString(8083))
                    fila_datos_2(StringResources.GetString(4404)) = 0
                    fila_datos_2(StringResources.GetString(5894)) = 0
                    fila_datos_2(StringResources.GetString(5913)) = -importeDevolucion
                    fila_datos_2(StringResources.GetString(1884)) = StringResources.GetString(9740)
                    fila_datos_2(StringResources.GetString(1912)) = StringResources.GetString(9743)
                    tb_cola_movimientoscajas.Rows.Add(fila_datos_2)
                End If
                ' The header's resource 15407 field must be positive for this negative row to be
                ' added. For example, 8 gives base and total of -8.
                If oDatos2(StringResources.GetString(15407)) > 0 Then
                    fila_datos_2 = tb_cola_movimientoscajas.NewRow
                    fila_datos_2(StringResources.GetString(5774)) = oDatos2(StringResources.GetString(7878))
                    fila_datos_2(StringResources.GetString(4360)) = oDatos2(StringResources.GetString(8320))
                    fila_datos_2(StringResources.GetString(5787)) = oDatos2(StringResources.GetString(8320))
                    fila_datos_2(StringResources.GetString(5802)) = IIf(oDatos2(StringResources.GetString(1767)).ToString.Trim = "", StringResources.GetString(7912), oDatos2(StringResources.GetString(1767)))
                    fila_datos_2(StringResources.GetString(5815)) = IIf(oDatos2(StringResources.GetString(7929)).ToString.Length = 0, "", oDatos2(StringResources.GetString(7929)))
                    fila_datos_2(StringResources.GetString(5830)) = StringResources.GetString(9780)
                    fila_datos_2(StringResources.GetString(5868)) = oDatos2(StringResources.GetString(7950))
                    fila_datos_2(StringResources.GetString(5881)) = ""
                    fila_datos_2(StringResources.GetString(4456)) = StringResources.GetString(9833)
                    fila_datos_2(StringResources.GetString(4404)) = -oDatos2(StringResources.GetString(15407))
                    fila_datos_2(StringResources.GetString(5894)) = 0
                    fila_datos_2(StringResources.GetString(5913)) = -oDatos2(StringResources.GetString(15407))
                    fila_datos_2(StringResources.GetString(1884)) = StringResources.GetString(9836)
                    fila_datos_2(StringResources.GetString(1912)) = StringResources.GetString(9841)
                    tb_cola_movimientoscajas.Rows.Add(fila_datos_2)
                End If
            Loop
        End If

        ' The rows from this query add their resource 5958 value to TotAnterior, which is written
        ' after the Update.
        sSql = StringResources.GetString(15428) & Format(DateFrom, _dateFormat) & StringResources.GetString(1021) & Format(DateTo, _dateFormat) & StringResources.GetString(7637) &
            IIf(_cashRegisterId > -1, StringResources.GetString(16798) & _cashRegisterId & StringResources.GetString(1098), "")
        If _filterBySeries And _seriesFilter <> "" Then
            ' When series filtering is on and a series is set, the series value is placed five
            ' times, between resources 16855, 16924, 16999, 17066, 17133 and 1098.
            sSql = sSql & StringResources.GetString(16855) & _seriesFilter & StringResources.GetString(16924) & _seriesFilter & StringResources.GetString(16999) & _seriesFilter &
                StringResources.GetString(17066) & _seriesFilter & StringResources.GetString(17133) & _seriesFilter & StringResources.GetString(1098)
        End If
        oDatos2 = _database.ConsultaBD_DataTableReader(sSql)

        Do While oDatos2.Read
            fila_datos_2 = tb_cola_movimientoscajas.NewRow()
            ' Date, keys and customer come from fields that differ from those used by the sales
            ' queries, and amounts come from resource 5958 with tax 0.
            fila_datos_2(StringResources.GetString(5774)) = oDatos2(StringResources.GetString(1726))
            fila_datos_2(StringResources.GetString(4360)) = oDatos2(StringResources.GetString(17198))
            fila_datos_2(StringResources.GetString(5787)) = oDatos2(StringResources.GetString(17198))
            fila_datos_2(StringResources.GetString(5802)) = oDatos2(StringResources.GetString(17215))
            fila_datos_2(StringResources.GetString(5815)) = IIf(oDatos2(StringResources.GetString(7929)).ToString.Length = 0, "", oDatos2(StringResources.GetString(7929)))
            fila_datos_2(StringResources.GetString(5830)) = StringResources.GetString(17236) & oDatos2(StringResources.GetString(17291))
            fila_datos_2(StringResources.GetString(5881)) = oDatos2(StringResources.GetString(17314))
            fila_datos_2(StringResources.GetString(4456)) = oDatos2(StringResources.GetString(17331))
            fila_datos_2(StringResources.GetString(4404)) = oDatos2(StringResources.GetString(5958))
            fila_datos_2(StringResources.GetString(5894)) = 0
            fila_datos_2(StringResources.GetString(5913)) = oDatos2(StringResources.GetString(5958))
            fila_datos_2(StringResources.GetString(1884)) = StringResources.GetString(17352)
            fila_datos_2(StringResources.GetString(1912)) = StringResources.GetString(17355)
            fila_datos_2(StringResources.GetString(5868)) = oDatos2(StringResources.GetString(5935))
            ' Summed across every record, so the written total covers the whole date range and not
            ' only one register day.
            TotAnterior = TotAnterior + oDatos2(StringResources.GetString(5958))
            tb_cola_movimientoscajas.Rows.Add(fila_datos_2)
        Loop

        ' These rows are added only for a single-day report, and each carries the resource 5958
        ' value negated.
        If DateFrom = DateTo Then
            sSql = StringResources.GetString(19545) & Format(DateFrom, _dateFormat) & StringResources.GetString(1021) & Format(DateTo, _dateFormat) & StringResources.GetString(19921) &
                IIf(_cashRegisterId > -1, StringResources.GetString(19928) & _cashRegisterId & StringResources.GetString(1098), "")
            If _filterBySeries And _seriesFilter <> "" Then sSql = sSql & StringResources.GetString(18554) & _seriesFilter & StringResources.GetString(1098)
            oDatos2 = _database.ConsultaBD_DataTableReader(sSql)

            Do While oDatos2.Read
                fila_datos_2 = tb_cola_movimientoscajas.NewRow()
                fila_datos_2(StringResources.GetString(5774)) = oDatos2(StringResources.GetString(1726))
                fila_datos_2(StringResources.GetString(4360)) = 0
                fila_datos_2(StringResources.GetString(5787)) = 0
                fila_datos_2(StringResources.GetString(5802)) = ""
                fila_datos_2(StringResources.GetString(5815)) = ""
                fila_datos_2(StringResources.GetString(5830)) = StringResources.GetString(19979)
                fila_datos_2(StringResources.GetString(5868)) = oDatos2(StringResources.GetString(5935))
                fila_datos_2(StringResources.GetString(5881)) = ""
                fila_datos_2(StringResources.GetString(4456)) = ""
                ' For example, a value of 40 gives -40 in both base and total. RestanteTotales
                ' keeps the positive sum.
                fila_datos_2(StringResources.GetString(4404)) = -oDatos2(StringResources.GetString(5958))
                fila_datos_2(StringResources.GetString(5894)) = 0
                fila_datos_2(StringResources.GetString(5913)) = -oDatos2(StringResources.GetString(5958))
                fila_datos_2(StringResources.GetString(1884)) = StringResources.GetString(19996)
                fila_datos_2(StringResources.GetString(1912)) = StringResources.GetString(19999)
                RestanteTotales = RestanteTotales + oDatos2(StringResources.GetString(5958))
                tb_cola_movimientoscajas.Rows.Add(fila_datos_2)
            Loop
        End If

        ' This query and the one at 1038 share their prefix and filter clauses, and differ in the
        ' middle text (20520 or 21475) and in the amount field they negate.
        sSql = StringResources.GetString(20034) & Format(DateFrom, _dateFormat) & StringResources.GetString(1021) & Format(DateTo, _dateFormat) & StringResources.GetString(20520) &
            IIf(_cashRegisterId > -1, StringResources.GetString(20579) & _cashRegisterId & StringResources.GetString(1098), "")
        ' As with the movements, the series clause needs both _filterBySeries and a non-empty
        ' _seriesFilter.
        If _filterBySeries And _seriesFilter <> "" Then sSql = sSql & StringResources.GetString(18554) & _seriesFilter & StringResources.GetString(1098)
        sSql &= StringResources.GetString(15000)
        oDatos2 = _database.ConsultaBD_DataTableReader(sSql)

        Do While oDatos2.Read
            fila_datos_2 = tb_cola_movimientoscajas.NewRow()
            fila_datos_2(StringResources.GetString(5774)) = oDatos2(StringResources.GetString(7878))
            fila_datos_2(StringResources.GetString(4360)) = oDatos2(StringResources.GetString(7899))
            fila_datos_2(StringResources.GetString(5787)) = oDatos2(StringResources.GetString(7899))
            fila_datos_2(StringResources.GetString(5802)) = IIf(oDatos2(StringResources.GetString(1767)).ToString.Trim = "", StringResources.GetString(7912), oDatos2(StringResources.GetString(1767)))
            fila_datos_2(StringResources.GetString(5815)) = IIf(oDatos2(StringResources.GetString(7929)).ToString.Length = 0, "", oDatos2(StringResources.GetString(7929)))
            fila_datos_2(StringResources.GetString(5830)) = StringResources.GetString(20644)
            fila_datos_2(StringResources.GetString(5868)) = oDatos2(StringResources.GetString(7950))
            fila_datos_2(StringResources.GetString(5881)) = StringResources.GetString(20695)
            ' Both of these loops store -1 in column 4456, where the sales rows copy the resource
            ' 8083 field.
            fila_datos_2(StringResources.GetString(4456)) = -1
            ' The resource 20724 field goes into base and total negated, with tax 0.
            fila_datos_2(StringResources.GetString(4404)) = -oDatos2(StringResources.GetString(20724))
            fila_datos_2(StringResources.GetString(5894)) = 0
            fila_datos_2(StringResources.GetString(5913)) = -oDatos2(StringResources.GetString(20724))
            fila_datos_2(StringResources.GetString(1884)) = StringResources.GetString(20759)
            fila_datos_2(StringResources.GetString(1912)) = StringResources.GetString(20764)
            tb_cola_movimientoscajas.Rows.Add(fila_datos_2)
        Loop

        sSql = StringResources.GetString(20034) & Format(DateFrom, _dateFormat) & StringResources.GetString(1021) & Format(DateTo, _dateFormat) & StringResources.GetString(21475) &
            IIf(_cashRegisterId > -1, StringResources.GetString(20579) & _cashRegisterId & StringResources.GetString(1098), "")
        If _filterBySeries And _seriesFilter <> "" Then sSql = sSql & StringResources.GetString(18554) & _seriesFilter & StringResources.GetString(1098)
        sSql &= StringResources.GetString(15000)
        oDatos2 = _database.ConsultaBD_DataTableReader(sSql)

        Do While oDatos2.Read
            fila_datos_2 = tb_cola_movimientoscajas.NewRow()
            fila_datos_2(StringResources.GetString(5774)) = oDatos2(StringResources.GetString(7878))
            fila_datos_2(StringResources.GetString(4360)) = oDatos2(StringResources.GetString(7899))
            fila_datos_2(StringResources.GetString(5787)) = oDatos2(StringResources.GetString(7899))
            fila_datos_2(StringResources.GetString(5802)) = IIf(oDatos2(StringResources.GetString(1767)).ToString.Trim = "", StringResources.GetString(7912), oDatos2(StringResources.GetString(1767)))
            fila_datos_2(StringResources.GetString(5815)) = IIf(oDatos2(StringResources.GetString(7929)).ToString.Length = 0, "", oDatos2(StringResources.GetString(7929)))
            fila_datos_2(StringResources.GetString(5830)) = StringResources.GetString(21534)
            fila_datos_2(StringResources.GetString(5868)) = oDatos2(StringResources.GetString(7950))
            fila_datos_2(StringResources.GetString(5881)) = StringResources.GetString(21585)
            fila_datos_2(StringResources.GetString(4456)) = -1
            ' This loop negates the resource 21614 field instead. Otherwise the row matches the
            ' loop above except for its description, payment and group texts.
            fila_datos_2(StringResources.GetString(4404)) = -oDatos2(StringResources.GetString(21614))
            fila_datos_2(StringResources.GetString(5894)) = 0
            fila_datos_2(StringResources.GetString(5913)) = -oDatos2(StringResources.GetString(21614))
            fila_datos_2(StringResources.GetString(1884)) = StringResources.GetString(21649)
            fila_datos_2(StringResources.GetString(1912)) = StringResources.GetString(21654)
            tb_cola_movimientoscajas.Rows.Add(fila_datos_2)
        Loop

        ' A single Update inserts every row added since the Fill, in the order they were added.
        ' The returned count is the number of rows saved.
        Dim filasGuardadas As Integer = ObjTbl1.Update(tb_cola_movimientoscajas)
        ' The effective subtotal absorbs both payment totals. For example, 500 in sales plus 30
        ' cash payments and 20 card payments gives 550, and TotalPagosRealizados becomes 50.
        Totalefectivo = Totalefectivo + TotPagosEfectivoRealizados + TotPagosTarjetasRealizados
        TotalPagosRealizados = TotPagosEfectivoRealizados + TotPagosTarjetasRealizados

        ' Replace converts the number to text with the current culture's formatting and swaps the
        ' resource 21792 text for the resource 4528 text before the value is joined into the
        ' statement.
        _localDatabase.GrabacionBD(StringResources.GetString(21725) & Replace(Totalefectivo, StringResources.GetString(21792), StringResources.GetString(4528)))
        _localDatabase.GrabacionBD(StringResources.GetString(21795) & Replace(TotIngresos, StringResources.GetString(21792), StringResources.GetString(4528)))
        _localDatabase.GrabacionBD(StringResources.GetString(21862) & Replace(TotGastos, StringResources.GetString(21792), StringResources.GetString(4528)))
        ' totaltarj is written with the same text conversion as the money totals.
        Dim filasUnidades As Integer = _localDatabase.GrabacionBD(StringResources.GetString(21925) & Replace(totaltarj, StringResources.GetString(21792), StringResources.GetString(4528)))
        Dim filasArqueo As Integer = _localDatabase.GrabacionBD(StringResources.GetString(21988) & Replace(TotalArqueoCaja, StringResources.GetString(21792), StringResources.GetString(4528)))
        ' The count written here includes only the records counted in the loops that increment
        ' contador_filas.
        _localDatabase.GrabacionBD(StringResources.GetString(22053) & Replace(contador_filas, StringResources.GetString(21792), StringResources.GetString(4528)))
        Dim filasPagos As Integer = _localDatabase.GrabacionBD(StringResources.GetString(22118) & Replace(TotalPagosRealizados, StringResources.GetString(21792), StringResources.GetString(4528)))
        Dim filasAnterior As Integer = _localDatabase.GrabacionBD(StringResources.GetString(22183) & Replace(TotAnterior, StringResources.GetString(21792), StringResources.GetString(4528)))

        ' The report title, espacio and both dates, as short date strings, are joined into one
        ' statement.
        Dim filasCabecera As Integer = _localDatabase.GrabacionBD(StringResources.GetString(1970) & _reportTitle & StringResources.GetString(2031) & espacio & StringResources.GetString(22248) &
            DateFrom.ToShortDateString & StringResources.GetString(22313) & DateTo.ToShortDateString & StringResources.GetString(7637))

        ' Runs whenever _filterBySeries is set, even when _seriesFilter is empty.
        If _filterBySeries Then
            Dim filasSeries As Integer = _localDatabase.GrabacionBD(StringResources.GetString(2282) & _seriesFilter & StringResources.GetString(1098))
        End If

        Dim filasLimpieza As Integer = _localDatabase.GrabacionBD(StringResources.GetString(22378))

        ' Reset drops both rows and columns, so the next Fill can take the schema of a different
        ' local table without mixing in the first table's columns.
        tb_cola_movimientoscajas.Reset()
        ' A new adapter and command builder are needed because the previous insert command targets
        ' the first table's columns.
        ObjTbl1 = New OleDb.OleDbDataAdapter(StringResources.GetString(22429), _localConnectionString)
        delCmd = New OleDb.OleDbCommandBuilder(ObjTbl1)
        ObjTbl1.InsertCommand = delCmd.GetInsertCommand(True)
        ObjTbl1.Fill(tb_cola_movimientoscajas)

        sSql = StringResources.GetString(22480) & Format(DateFrom, _dateFormat) & StringResources.GetString(1021) & Format(DateTo, _dateFormat) & StringResources.GetString(7637) &
            IIf(_cashRegisterId > -1, StringResources.GetString(22928) & _cashRegisterId & StringResources.GetString(1098), "")
        ' Here the series clause depends only on a non-empty _seriesFilter, not on
        ' _filterBySeries.
        If _seriesFilter <> "" Then sSql = sSql & StringResources.GetString(22991) & _seriesFilter & StringResources.GetString(1098)
        oDatos2 = _database.ConsultaBD_DataTableReader(sSql)

        ' Each record fills four columns, and every other column of the second table is left to
        ' its default.
        Do While oDatos2.Read
            fila_datos_2 = tb_cola_movimientoscajas.NewRow()
            fila_datos_2(StringResources.GetString(1944)) = oDatos2(StringResources.GetString(1726))
            fila_datos_2(StringResources.GetString(1957)) = oDatos2(StringResources.GetString(23030))
            fila_datos_2(StringResources.GetString(1754)) = oDatos2(StringResources.GetString(23039))
            fila_datos_2(StringResources.GetString(5802)) = oDatos2(StringResources.GetString(23052))
            tb_cola_movimientoscajas.Rows.Add(fila_datos_2)
        Loop
        ' Inserts the rows just added to the second local table.
        ObjTbl1.Update(tb_cola_movimientoscajas)

        ' This list includes the resource 23075 type, which the kit check in the sales loops does
        ' not.
        If _installationType = StringResources.GetString(8189) Or _installationType = StringResources.GetString(8196) Or _installationType.Contains(StringResources.GetString(8217)) Or _installationType.Contains(StringResources.GetString(8242)) Or _installationType.Contains(StringResources.GetString(8261)) Or _installationType.Contains(StringResources.GetString(8282)) Or _installationType.Contains(StringResources.GetString(23075)) Or _installationType.Contains(StringResources.GetString(8301)) Then
            ' The detail queries filter only by date. They take neither the series nor the
            ' register clause.
            sSql = StringResources.GetString(30837) & Format(DateFrom, _dateFormat) & StringResources.GetString(1021) & Format(DateTo, _dateFormat) & StringResources.GetString(7637)
            oDatos2 = _database.ConsultaBD_DataTableReader(sSql)

            Do While oDatos2.Read
                Dim textoSerie As String = ""
                ' A series text is built only when the series field is not null and the resource
                ' 24389 field is above -1. Otherwise the empty string is used.
                If Not IsDBNull(oDatos2(StringResources.GetString(24348))) Then
                    If oDatos2(StringResources.GetString(24389)) > -1 Then textoSerie = StringResources.GetString(24430) & oDatos2(StringResources.GetString(24348))
                End If
                Dim textoCliente As String = oDatos2(StringResources.GetString(4282)) & StringResources.GetString(4295) & oDatos2(StringResources.GetString(4298))
                ' A customer made only of spaces, such as two empty name parts joined by the
                ' separator, is replaced by the resource 24486 text.
                If Trim(textoCliente) = "" Then textoCliente = StringResources.GetString(24486)
                ' Each apostrophe is doubled so that the name can sit inside a quoted SQL literal.
                ' A name with one apostrophe reaches the statement with two.
                textoCliente = Replace(textoCliente, "'", "''")
                ' The values are joined straight into the insert statement's text. Only the
                ' customer text is escaped, so the other fields are joined exactly as the reader
                ' returns them.
                Dim filasDetalle As Integer = _localDatabase.GrabacionBD(StringResources.GetString(27139) & oDatos2(StringResources.GetString(24761)) & StringResources.GetString(27359) &
                    oDatos2(StringResources.GetString(18604)) & StringResources.GetString(27359) & textoCliente & StringResources.GetString(24803) &
                    oDatos2(StringResources.GetString(18604)) & StringResources.GetString(24840) & oDatos2(StringResources.GetString(15390)) & StringResources.GetString(24840) &
                    oDatos2(StringResources.GetString(24847)) & StringResources.GetString(24840) & textoSerie & StringResources.GetString(24883))
            Loop

            ' The second detail query differs from the first in its text and in the field used for
            ' the fifth value (27411 instead of 24847).
            sSql = StringResources.GetString(26179) & Format(DateFrom, _dateFormat) & StringResources.GetString(1021) & Format(DateTo, _dateFormat) & StringResources.GetString(7637)
            oDatos2 = _database.ConsultaBD_DataTableReader(sSql)

            Do While oDatos2.Read
                Dim textoSerie As String = ""
                ' Unlike the first detail loop, a non-null series field is enough here. There is
                ' no check on the resource 24389 field.
                If Not IsDBNull(oDatos2(StringResources.GetString(24348))) Then textoSerie = StringResources.GetString(24430) & oDatos2(StringResources.GetString(24348))
                Dim textoCliente As String = oDatos2(StringResources.GetString(4282)) & StringResources.GetString(4295) & oDatos2(StringResources.GetString(4298))
                If Trim(textoCliente) = "" Then textoCliente = StringResources.GetString(24486)
                textoCliente = Replace(textoCliente, "'", "''")
                ' The separator after the customer is the resource 27368 text, where the first
                ' loop uses resource 24803.
                _localDatabase.GrabacionBD(StringResources.GetString(27139) & oDatos2(StringResources.GetString(24761)) & StringResources.GetString(27359) &
                    oDatos2(StringResources.GetString(18604)) & StringResources.GetString(27359) & textoCliente & StringResources.GetString(27368) &
                    oDatos2(StringResources.GetString(18604)) & StringResources.GetString(24840) & oDatos2(StringResources.GetString(15390)) & StringResources.GetString(24840) &
                    oDatos2(StringResources.GetString(27411)) & StringResources.GetString(24840) & textoSerie & StringResources.GetString(24883))
            Loop
        End If

        ' Every report type except the one named by resource 31787 gets this run of sum statements
        ' on the local database.
        If _reportType <> StringResources.GetString(31787) Then
            ' The SQL dialect is chosen from _database's connection string. A connection string
            ' containing JET or ACE gives, for a column X, "Nz(Sum(X),0)", and any other gives
            ' "ISNULL(SUM(X),0)".
            Dim filasSuma1 As Integer = _localDatabase.GrabacionBD(StringResources.GetString(31808) & CajaQueries.GetSumExpression(_database, StringResources.GetString(31867)) & StringResources.GetString(1098))
            Dim filasSuma2 As Integer = _localDatabase.GrabacionBD(StringResources.GetString(31878) & CajaQueries.GetSumExpression(_database, StringResources.GetString(7899)) & StringResources.GetString(1098))
            Dim filasSuma3 As Integer = _localDatabase.GrabacionBD(StringResources.GetString(31937) & CajaQueries.GetSumExpression(_database, StringResources.GetString(31996)) & StringResources.GetString(1098))
            _localDatabase.GrabacionBD(StringResources.GetString(32011) & CajaQueries.GetSumExpression(_database, StringResources.GetString(32070)) & StringResources.GetString(1098))
            Dim filasSuma4 As Integer = _localDatabase.GrabacionBD(StringResources.GetString(32087) & CajaQueries.GetSumExpression(_database, StringResources.GetString(7950)) & StringResources.GetString(1098))
            Dim filasSuma5 As Integer = _localDatabase.GrabacionBD(StringResources.GetString(32146) & CajaQueries.GetSumExpression(_database, StringResources.GetString(32205)) & StringResources.GetString(1098))
            Dim filasSuma6 As Integer = _localDatabase.GrabacionBD(StringResources.GetString(32220) & CajaQueries.GetSumExpression(_database, StringResources.GetString(32279)) & StringResources.GetString(1098))
            _localDatabase.GrabacionBD(StringResources.GetString(32294) & CajaQueries.GetSumExpression(_database, StringResources.GetString(32353)) & StringResources.GetString(1098))
            Dim filasSuma7 As Integer = _localDatabase.GrabacionBD(StringResources.GetString(32370) & CajaQueries.GetSumExpression(_database, StringResources.GetString(32429)) & StringResources.GetString(1098))
            Dim filasSuma8 As Integer = _localDatabase.GrabacionBD(StringResources.GetString(32440) & CajaQueries.GetSumExpression(_database, StringResources.GetString(32499)) & StringResources.GetString(1098))
            _localDatabase.GrabacionBD(StringResources.GetString(32520) & CajaQueries.GetSumExpression(_database, StringResources.GetString(32579)) & StringResources.GetString(1098))
            _localDatabase.GrabacionBD(StringResources.GetString(32614) & CajaQueries.GetSumExpression(_database, StringResources.GetString(32673)) & StringResources.GetString(1098))
            Dim filasSuma9 As Integer = _localDatabase.GrabacionBD(StringResources.GetString(32702) & CajaQueries.GetSumExpression(_database, StringResources.GetString(32761)) & StringResources.GetString(1098))
            Dim filasSuma10 As Integer = _localDatabase.GrabacionBD(StringResources.GetString(32812) & CajaQueries.GetSumExpression(_database, StringResources.GetString(32871)) & StringResources.GetString(1098))
            _localDatabase.GrabacionBD(StringResources.GetString(32916) & CajaQueries.GetSumExpression(_database, StringResources.GetString(32975)) & StringResources.GetString(1098))
            Dim filasSuma11 As Integer = _localDatabase.GrabacionBD(StringResources.GetString(33020) & CajaQueries.GetSumExpression(_database, StringResources.GetString(33077)) & StringResources.GetString(1098))
            Dim filasSuma12 As Integer = _localDatabase.GrabacionBD(StringResources.GetString(33134) & CajaQueries.GetSumExpression(_database, StringResources.GetString(33191)) & StringResources.GetString(1098))
            Dim filasSuma13 As Integer = _localDatabase.GrabacionBD(StringResources.GetString(33242) & CajaQueries.GetSumExpression(_database, StringResources.GetString(33299)) & StringResources.GetString(1098))
            Dim filasSuma14 As Integer = _localDatabase.GrabacionBD(StringResources.GetString(33340) & CajaQueries.GetSumExpression(_database, StringResources.GetString(33397)) & StringResources.GetString(1098))
            ' After the sum expression, the separator text and the short date string are appended.
            ' The statement at 1161 does the same with DateTo.
            Dim filasFechaDesde As Integer = _localDatabase.GrabacionBD(StringResources.GetString(33412) & CajaQueries.GetSumExpression(_database, StringResources.GetString(24761)) & StringResources.GetString(4295) & DateFrom.ToShortDateString & StringResources.GetString(1098))
            _localDatabase.GrabacionBD(StringResources.GetString(33471) & CajaQueries.GetSumExpression(_database, StringResources.GetString(33530)) & StringResources.GetString(4295) & DateTo.ToShortDateString & StringResources.GetString(1098))
            ' The last statement of the run. Nothing reads the counts stored in the local
            ' variables above.
            _localDatabase.GrabacionBD(StringResources.GetString(33541) & CajaQueries.GetSumExpression(_database, StringResources.GetString(33600)) & StringResources.GetString(1098))
        End If

    End Sub
End Class
