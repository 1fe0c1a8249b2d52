' Builds a totalled daily cash listing for the DateFrom–DateTo range by running a long series of
' queries through _database and turning each returned record into one or more rows of a single
' DataTable. That table is loaded first from the store behind CadenaConexion_2 and written back in
' one Update once every section has added its rows. While the rows are built, running payment
' totals are kept in local Doubles, and after the Update they are written out with
' ConexionBD_2.GrabacionBD together with a listing header. The table is then Reset, refilled from
' a second source and filled from one more query. When CodigoVentaCOB matches any of several
' codes, further records are written straight through GrabacionBD instead of through the adapter.
Imports Utilidades.Cadenas
Imports Utilidades.Ficheros
Imports Utilidades.TextoEnFormatoRTF
Imports Utilidades.Matematicas
Imports Utilidades.BaseDeDatos
Imports Utilidades.Fechas
Imports Utilidades
Imports System.Security.Cryptography
Imports System.Threading.Thread
Imports System.Globalization.CultureInfo
Imports System.Globalization.DateTimeFormatInfo
Imports CajaHelpers
Imports Microsoft.VisualBasic.CompilerServices

Partial Public Class Listados_Caja

    ''' <summary>
    ''' Takes no parameters and returns nothing. It reads DateFrom, DateTo, _seriesFilter,
    ''' _cashRegisterId, _dateFormat, the flags CBTP, CBEMPRESA, FacturasPeruChile and
    ''' impuestoincluido, and CodigoVentaCOB from the class, and writes all its output to the store
    ''' behind ConexionBD_2 and CadenaConexion_2. Every SQL text is built by joining resource
    ''' strings with formatted dates and filter values.
    ''' </summary>
    Sub CrearListadoCajaDiariaGeneralTotalizadoClientes()

        ' Reused for every statement the method builds; each section assigns it fresh before
        ' adding its optional filter clauses.
        Dim sqltemporal As String = ""
        ' Reused for every query result in turn; only some sections close it before it is
        ' reassigned.
        Dim dtrTemp As DataTableReader
        ' Set only from the single-date opening row, so it stays 0 whenever DateFrom and DateTo
        ' differ or that query returns nothing.
        Dim TotalVtaEquiv As Double = 0
        ' Counted once per header record in the second sale block, both ticket blocks and the CBTP
        ' block, whether or not any row is added for that record; the first sale block does not
        ' count.
        Dim totalTickets_Num As Long = 0
        ' Efectivo, Visa, DevueltoEnTarjeta, TotalEfectivoDevuelto, ChequesNum and OtrosMedios are
        ' added to in the CBTP block and subtracted from in the manual-ticket block, so each ends
        ' as a net figure across both.
        Dim Efectivo As Double = 0
        Dim TotalEfectivoDevuelto As Double = 0
        Dim Visa As Double = 0
        Dim DevueltoEnTarjeta As Double = 0
        Dim ChequesNum As Double = 0
        Dim OtrosMedios As Double = 0
        ' Sum of the amount column of every record in the section that starts after the CBTP
        ' block, written out once the Update has run.
        Dim Cont As Double = 0
        ' Sum of the positive amounts whose negated values go into the rows of the section that
        ' follows the manual-ticket block.
        Dim Devolue As Double = 0
        Dim DevuelveAlmacen As Double = 0

        ' Runs a statement on the target before the adapter loads the table, so that work is done
        ' before any row is read or added.
        ConexionBD_2.GrabacionBD(StringResources.Texto(121))

        Dim tablaTemp As DataTable = New DataTable()
        Dim cmdTemp As OleDb.OleDbDataAdapter
        Dim cmdTemp_Builder As OleDb.OleDbCommandBuilder
        Dim newrowTemp As DataRow

        ' Adapter over the target table; the command builder produces the INSERT that Update later
        ' runs for every added row.
        cmdTemp = New OleDb.OleDbDataAdapter(StringResources.Texto(166), CadenaConexion_2)
        cmdTemp_Builder = New OleDb.OleDbCommandBuilder(cmdTemp)
        ' Passing True makes the generated INSERT name its parameters after the columns instead of
        ' numbering them.
        cmdTemp.InsertCommand = cmdTemp_Builder.GetInsertCommand(True)
        ' Fill loads whatever the target already holds and defines the columns that every row
        ' added below is built against. Loaded rows come in as Unchanged, so the later Update does
        ' not insert them again.
        Dim Act As Integer = cmdTemp.Fill(tablaTemp)

        ' Date.Compare checks the full DateTime value, so the opening row is added only when both
        ' bounds are the same instant, for example a one-day listing where both hold the same date
        ' at midnight.
        If Date.Compare(DateFrom, DateTo) = 0 Then


            ' Only DateFrom is used, because this branch runs only when both bounds are equal.
            sqltemporal = StringResources.Texto(5224) & Format(DateFrom, _dateFormat) & StringResources.Texto(1036)

            ' IIf evaluates both of its arguments and returns Object. This is harmless here
            ' because both are plain strings, and the result is appended as text, adding the
            ' series clause only when a series is set.
            sqltemporal = sqltemporal & IIf(_seriesFilter <> "", StringResources.Texto(5648) & _seriesFilter & StringResources.Texto(1098), "")

            ' An id of -1 or less means no cash-register filter; any value from 0 upward restricts
            ' the query to that register.
            If _cashRegisterId > -1 Then sqltemporal = sqltemporal & StringResources.Texto(5713) & CStr(_cashRegisterId) & StringResources.Texto(1098)

            dtrTemp = _database.ConsultaBD_DataTableReader(sqltemporal)

            ' Only the first record is used, so at most one opening row is added.
            If dtrTemp.Read() = True Then

                ' Every column is given a default first, so the row stays valid even when the
                ' values read below are DBNull. Three of the defaults are then replaced from the
                ' record.
                newrowTemp = tablaTemp.NewRow
                newrowTemp.Item(StringResources.Texto(5774)) = DateFrom.ToShortDateString
                newrowTemp.Item(StringResources.Texto(4360)) = 0
                newrowTemp.Item(StringResources.Texto(5787)) = 0
                newrowTemp.Item(StringResources.Texto(5802)) = ""
                newrowTemp.Item(StringResources.Texto(5815)) = ""
                newrowTemp.Item(StringResources.Texto(5830)) = StringResources.Texto(5843)
                newrowTemp.Item(StringResources.Texto(5868)) = ""
                newrowTemp.Item(StringResources.Texto(5881)) = ""
                newrowTemp.Item(StringResources.Texto(4456)) = ""
                newrowTemp.Item(StringResources.Texto(4404)) = 0
                newrowTemp.Item(StringResources.Texto(5894)) = 0
                newrowTemp.Item(StringResources.Texto(5913)) = 0
                newrowTemp.Item(StringResources.Texto(1884)) = StringResources.Texto(5932)
                newrowTemp.Item(StringResources.Texto(1912)) = StringResources.Texto(5843)

                'Total =SALDO INICIAL
                newrowTemp.Item(StringResources.Texto(5868)) = dtrTemp.Item(StringResources.Texto(5935))
                ' The same value goes into both amount columns and into TotalVtaEquiv, so the
                ' opening row reports that figure twice and the total written later matches it.
                newrowTemp.Item(StringResources.Texto(4404)) = dtrTemp.Item(StringResources.Texto(5958))
                newrowTemp.Item(StringResources.Texto(5913)) = dtrTemp.Item(StringResources.Texto(5958))
                TotalVtaEquiv = dtrTemp.Item(StringResources.Texto(5958))
                tablaTemp.Rows.Add(newrowTemp)
            End If
        End If

        'Totalizar

        sqltemporal = StringResources.Texto(5973) & Format(DateFrom, _dateFormat) & StringResources.Texto(1021) & Format(DateTo, _dateFormat) & StringResources.Texto(7637)
        sqltemporal = sqltemporal & IIf(_seriesFilter <> "", StringResources.Texto(7640) & _seriesFilter & StringResources.Texto(1098), "")
        sqltemporal = sqltemporal & IIf(_cashRegisterId > -1, StringResources.Texto(7713) & CStr(_cashRegisterId) & StringResources.Texto(1098), "")
        sqltemporal = sqltemporal & StringResources.Texto(7778)
        dtrTemp = _database.ConsultaBD_DataTableReader(sqltemporal)
        'Variable servir para el IVA incluido.

        Do While dtrTemp.Read() = True

            newrowTemp = tablaTemp.NewRow

            ' The kind label comes first, and the remaining columns follow the same layout as the
            ' opening row.
            newrowTemp.Item(StringResources.Texto(1912)) = StringResources.Texto(7845)
            newrowTemp.Item(StringResources.Texto(5774)) = dtrTemp.Item(StringResources.Texto(7878))
            ' The same value fills both id columns of the row.
            newrowTemp.Item(StringResources.Texto(4360)) = dtrTemp.Item(StringResources.Texto(7899))
            newrowTemp.Item(StringResources.Texto(5787)) = dtrTemp.Item(StringResources.Texto(7899))

            ' DBNull.ToString returns an empty string, so a null name and a blank or
            ' whitespace-only name both become the resource default.
            newrowTemp.Item(StringResources.Texto(5802)) = IIf(dtrTemp.Item(StringResources.Texto(1767)).ToString.Trim() = "", StringResources.Texto(7912), dtrTemp.Item(StringResources.Texto(1767)))

            ' A null value becomes an empty string here, because its text has length 0.
            newrowTemp.Item(StringResources.Texto(5815)) = IIf(dtrTemp.Item(StringResources.Texto(7929)).ToString.Length = 0, "", dtrTemp.Item(StringResources.Texto(7929)))

            newrowTemp.Item(StringResources.Texto(5830)) = ""

            ' Each column is copied as an Object from the record, and the DataRow converts it to
            ' the column type.
            newrowTemp.Item(StringResources.Texto(5868)) = dtrTemp.Item(StringResources.Texto(7950))
            newrowTemp.Item(StringResources.Texto(5881)) = dtrTemp.Item(StringResources.Texto(7967))

            ' The three checks below run in order, and each one can overwrite the same column, so
            ' the last one that matches decides its text.
            If Not IsDBNull(dtrTemp.Item(StringResources.Texto(7992))) Then
                If dtrTemp.Item(StringResources.Texto(7992)) > 0 Then
                    newrowTemp.Item(StringResources.Texto(5881)) = StringResources.Texto(8029)
                End If
            End If
            ' VB's And evaluates both sides, but the outer If only tests for DBNull, and the
            ' late-bound comparisons sit in the inner If, so they never see a null.
            If Not IsDBNull(dtrTemp.Item(StringResources.Texto(8048))) And Not IsDBNull(dtrTemp.Item(StringResources.Texto(8083))) Then
                If dtrTemp.Item(StringResources.Texto(8048)) > 0 And dtrTemp.Item(StringResources.Texto(8083)) > 0 Then
                    newrowTemp.Item(StringResources.Texto(5881)) = StringResources.Texto(8092)
                End If
            End If

            ' The same override as above, keyed on a different column paired with the same
            ' quantity column.
            If Not IsDBNull(dtrTemp.Item(StringResources.Texto(8103))) And Not IsDBNull(dtrTemp.Item(StringResources.Texto(8083))) Then
                If dtrTemp.Item(StringResources.Texto(8103)) > 0 And dtrTemp.Item(StringResources.Texto(8083)) > 0 Then
                    newrowTemp.Item(StringResources.Texto(5881)) = StringResources.Texto(8092)
                End If 'anular importe y cantidad
            End If

            ' The quantity is copied as it is, with no sign change.
            newrowTemp.Item(StringResources.Texto(4456)) = dtrTemp.Item(StringResources.Texto(8083))

            ' The first amount column is the total minus the sum of two parts, the second holds
            ' that sum, and the third holds the total. For example, a total of 50 with parts of 30
            ' and 5 gives 15, 35 and 50.
            If impuestoincluido Then
                newrowTemp.Item(StringResources.Texto(4404)) = dtrTemp.Item(StringResources.Texto(8138)) - (dtrTemp.Item(StringResources.Texto(8151)) + dtrTemp.Item(StringResources.Texto(8168)))
                newrowTemp.Item(StringResources.Texto(5894)) = dtrTemp.Item(StringResources.Texto(8151)) + dtrTemp.Item(StringResources.Texto(8168))
                newrowTemp.Item(StringResources.Texto(5913)) = dtrTemp.Item(StringResources.Texto(8138))
            Else
                newrowTemp.Item(StringResources.Texto(4404)) = dtrTemp.Item(StringResources.Texto(8138)) - (dtrTemp.Item(StringResources.Texto(8151)) + dtrTemp.Item(StringResources.Texto(8168)))
                newrowTemp.Item(StringResources.Texto(5894)) = dtrTemp.Item(StringResources.Texto(8151)) + dtrTemp.Item(StringResources.Texto(8168))
                newrowTemp.Item(StringResources.Texto(5913)) = dtrTemp.Item(StringResources.Texto(8138))
            End If

            ' Matches either of two exact codes or any of five substrings of CodigoVentaCOB. Or
            ' evaluates every operand, so all seven tests always run.
            If CodigoVentaCOB = StringResources.Texto(8189) Or CodigoVentaCOB = StringResources.Texto(8196) Or CodigoVentaCOB.Contains(StringResources.Texto(8217)) Or CodigoVentaCOB.Contains(StringResources.Texto(8242)) Or CodigoVentaCOB.Contains(StringResources.Texto(8261)) Or CodigoVentaCOB.Contains(StringResources.Texto(8282)) Or CodigoVentaCOB.Contains(StringResources.Texto(8301)) Then
                ' The helper is called with the record's customer key, and a True result appends a
                ' suffix to the note column, which starts empty in this section.
                If CajaQueries.NoEsElClienteContadoTransaccion(_database, dtrTemp.Item(StringResources.Texto(8320))) Then newrowTemp.Item(StringResources.Texto(5830)) = newrowTemp.Item(StringResources.Texto(5830)) & StringResources.Texto(8333)
            End If

            ' The note column is appended to, not replaced, so a record can collect up to three
            ' suffixes. For example, it gets the suffix from the helper above plus the suffix from
            ' this check.
            If Not IsDBNull(dtrTemp.Item(StringResources.Texto(8048))) And Not IsDBNull(dtrTemp.Item(StringResources.Texto(8083))) Then
                If dtrTemp.Item(StringResources.Texto(8048)) > 0 And dtrTemp.Item(StringResources.Texto(8083)) > 0 Then
                    newrowTemp.Item(StringResources.Texto(5830)) = newrowTemp.Item(StringResources.Texto(5830)) & StringResources.Texto(8333)
                End If
            End If

            ' A different suffix is used here, so the two paired checks can be told apart in the
            ' note column.
            If Not IsDBNull(dtrTemp.Item(StringResources.Texto(8103))) And Not IsDBNull(dtrTemp.Item(StringResources.Texto(8083))) Then
                If dtrTemp.Item(StringResources.Texto(8103)) > 0 And dtrTemp.Item(StringResources.Texto(8083)) > 0 Then
                    newrowTemp.Item(StringResources.Texto(5830)) = newrowTemp.Item(StringResources.Texto(5830)) & StringResources.Texto(8372)
                End If 'anular importe y cantidad
            End If
            ' Rows are added only to the in-memory table; nothing reaches the target until the
            ' Update after every section has run.
            tablaTemp.Rows.Add(newrowTemp)
        Loop

        ' The reader is closed before it is reassigned to the next query.
        dtrTemp.Close()

        'Dietas
        sqltemporal = StringResources.Texto(8405) & Format(DateFrom, _dateFormat) & StringResources.Texto(1021) & Format(DateTo, _dateFormat) & StringResources.Texto(7637)
        sqltemporal = sqltemporal & IIf(_seriesFilter <> "", StringResources.Texto(7640) & _seriesFilter & StringResources.Texto(1098), "")
        sqltemporal = sqltemporal & IIf(_cashRegisterId > -1, StringResources.Texto(7713) & CStr(_cashRegisterId) & StringResources.Texto(1098), "")
        sqltemporal = sqltemporal & StringResources.Texto(7778)
        dtrTemp = _database.ConsultaBD_DataTableReader(sqltemporal)

        Do While dtrTemp.Read = True

            ' The ticket is counted before either condition is checked, so records that add no row
            ' still raise the count.
            totalTickets_Num += 1
            ' Declared with an initializer inside the loop, so it is set back to 0 on every record
            ' before the helper sees it.
            Dim SaldoInicial As Double = 0

            'Saldo Inicial de la dieta

            If (CajaQueries.NoEsElClienteContado(_database, dtrTemp.Item(StringResources.Texto(8320)), SaldoInicial, False)) = True Then
                newrowTemp = tablaTemp.NewRow
                newrowTemp.Item(StringResources.Texto(5774)) = dtrTemp.Item(StringResources.Texto(7878))
                newrowTemp.Item(StringResources.Texto(4360)) = dtrTemp.Item(StringResources.Texto(8320))
                newrowTemp.Item(StringResources.Texto(5787)) = dtrTemp.Item(StringResources.Texto(8320))

                newrowTemp.Item(StringResources.Texto(5802)) = IIf(dtrTemp.Item(StringResources.Texto(1767)).ToString.Trim() = "", StringResources.Texto(7912), dtrTemp.Item(StringResources.Texto(1767)))

                newrowTemp.Item(StringResources.Texto(5815)) = IIf(dtrTemp.Item(StringResources.Texto(7929)).ToString.Length = 0, "", dtrTemp.Item(StringResources.Texto(7929)))
                ' The note, description and quantity come from the record, and both other amounts
                ' are fixed at 0.
                newrowTemp.Item(StringResources.Texto(5830)) = StringResources.Texto(9707)
                newrowTemp.Item(StringResources.Texto(5868)) = dtrTemp.Item(StringResources.Texto(7950))

                newrowTemp.Item(StringResources.Texto(5881)) = dtrTemp.Item(StringResources.Texto(7967))
                'Cantidad
                newrowTemp.Item(StringResources.Texto(4456)) = dtrTemp.Item(StringResources.Texto(8083))
                newrowTemp.Item(StringResources.Texto(4404)) = 0
                newrowTemp.Item(StringResources.Texto(5894)) = 0
                'Importe Saldo Inicial
                newrowTemp.Item(StringResources.Texto(5913)) = -SaldoInicial
                ' The two labels mark this as an opening-balance row, separate from the balance
                ' row below.
                newrowTemp.Item(StringResources.Texto(1884)) = StringResources.Texto(9740)
                newrowTemp.Item(StringResources.Texto(1912)) = StringResources.Texto(9743)
                tablaTemp.Rows.Add(newrowTemp)

            End If

            ' A second, independent row, added only when the balance column is present and
            ' positive.
            If Not IsDBNull(dtrTemp.Item(StringResources.Texto(7992))) Then
                If dtrTemp.Item(StringResources.Texto(7992)) > 0 Then
                    newrowTemp = tablaTemp.NewRow
                    newrowTemp.Item(StringResources.Texto(5774)) = dtrTemp.Item(StringResources.Texto(7878))
                    newrowTemp.Item(StringResources.Texto(4360)) = dtrTemp.Item(StringResources.Texto(8320))
                    newrowTemp.Item(StringResources.Texto(5787)) = dtrTemp.Item(StringResources.Texto(8320))
                    newrowTemp.Item(StringResources.Texto(5802)) = IIf(dtrTemp.Item(StringResources.Texto(1767)).ToString.Trim() = "", StringResources.Texto(7912), dtrTemp.Item(StringResources.Texto(1767)))

                    newrowTemp.Item(StringResources.Texto(5815)) = IIf(dtrTemp.Item(StringResources.Texto(7929)).ToString.Length = 0, "", dtrTemp.Item(StringResources.Texto(7929)))
                    newrowTemp.Item(StringResources.Texto(5830)) = StringResources.Texto(9780)
                    newrowTemp.Item(StringResources.Texto(5868)) = dtrTemp.Item(StringResources.Texto(7950))
                    newrowTemp.Item(StringResources.Texto(5881)) = ""
                    ' The quantity column gets a fixed resource text instead of the record's
                    ' quantity.
                    newrowTemp.Item(StringResources.Texto(4456)) = StringResources.Texto(9833)
                    ' The balance is negated into both the first and the third amount columns, and
                    ' the tax column is 0. For example, a balance of 25 gives -25, 0 and -25.
                    newrowTemp.Item(StringResources.Texto(4404)) = -dtrTemp.Item(StringResources.Texto(7992))
                    newrowTemp.Item(StringResources.Texto(5894)) = 0
                    newrowTemp.Item(StringResources.Texto(5913)) = -dtrTemp.Item(StringResources.Texto(7992))
                    newrowTemp.Item(StringResources.Texto(1884)) = StringResources.Texto(9836)
                    newrowTemp.Item(StringResources.Texto(1912)) = StringResources.Texto(9841)
                    tablaTemp.Rows.Add(newrowTemp)
                End If
            End If

        Loop
        dtrTemp.Close()

        ' The second sale section. It uses a different base query and its own series and register
        ' clauses from Texto(11626) and Texto(11703), with a closing clause from Texto(11772).
        ' Unlike the first sale section, it counts tickets.
        sqltemporal = StringResources.Texto(9902) & Format(DateFrom, _dateFormat) & StringResources.Texto(1021) & Format(DateTo, _dateFormat) & StringResources.Texto(7637)
        sqltemporal = sqltemporal & IIf(_seriesFilter <> "", StringResources.Texto(11626) & _seriesFilter & StringResources.Texto(1098), "")
        sqltemporal = sqltemporal & IIf(_cashRegisterId > -1, StringResources.Texto(11703) & CStr(_cashRegisterId) & StringResources.Texto(1098), "")
        sqltemporal = sqltemporal & StringResources.Texto(11772)
        dtrTemp = _database.ConsultaBD_DataTableReader(sqltemporal)

        Do While dtrTemp.Read() = True

            totalTickets_Num += 1
            newrowTemp = tablaTemp.NewRow

            ' The kind label depends on FacturasPeruChile; everything else in the row is built the
            ' same way in both cases.
            If FacturasPeruChile Then
                newrowTemp.Item(StringResources.Texto(1912)) = StringResources.Texto(11843)
            Else
                newrowTemp.Item(StringResources.Texto(1912)) = StringResources.Texto(11898)
            End If
            newrowTemp.Item(StringResources.Texto(5774)) = dtrTemp.Item(StringResources.Texto(7878))
            newrowTemp.Item(StringResources.Texto(4360)) = dtrTemp.Item(StringResources.Texto(7899))
            newrowTemp.Item(StringResources.Texto(5787)) = dtrTemp.Item(StringResources.Texto(7899))

            newrowTemp.Item(StringResources.Texto(5802)) = IIf(dtrTemp.Item(StringResources.Texto(1767)).ToString.Trim() = "", StringResources.Texto(7912), dtrTemp.Item(StringResources.Texto(1767)))

            newrowTemp.Item(StringResources.Texto(5815)) = IIf(dtrTemp.Item(StringResources.Texto(7929)).ToString.Length = 0, "", dtrTemp.Item(StringResources.Texto(7929)))

            newrowTemp.Item(StringResources.Texto(5830)) = ""

            newrowTemp.Item(StringResources.Texto(5868)) = dtrTemp.Item(StringResources.Texto(7950))
            newrowTemp.Item(StringResources.Texto(5881)) = dtrTemp.Item(StringResources.Texto(7967))

            ' The same ordered overrides of the reference column as in the first sale section,
            ' except that the check on column 7992 is not repeated here.
            If Not IsDBNull(dtrTemp.Item(StringResources.Texto(8048))) And Not IsDBNull(dtrTemp.Item(StringResources.Texto(8083))) Then
                If dtrTemp.Item(StringResources.Texto(8048)) > 0 And dtrTemp.Item(StringResources.Texto(8083)) > 0 Then
                    newrowTemp.Item(StringResources.Texto(5881)) = StringResources.Texto(8092)
                End If
            End If

            If Not IsDBNull(dtrTemp.Item(StringResources.Texto(8103))) And Not IsDBNull(dtrTemp.Item(StringResources.Texto(8083))) Then
                If dtrTemp.Item(StringResources.Texto(8103)) > 0 And dtrTemp.Item(StringResources.Texto(8083)) > 0 Then
                    newrowTemp.Item(StringResources.Texto(5881)) = StringResources.Texto(8092)
                End If
            End If

            newrowTemp.Item(StringResources.Texto(4456)) = dtrTemp.Item(StringResources.Texto(8083))

            ' The amounts are split exactly as in the first sale section: the first amount column
            ' is the total minus the two parts.
            If impuestoincluido Then
                newrowTemp.Item(StringResources.Texto(4404)) = dtrTemp.Item(StringResources.Texto(8138)) - (dtrTemp.Item(StringResources.Texto(8151)) + dtrTemp.Item(StringResources.Texto(8168)))
                newrowTemp.Item(StringResources.Texto(5894)) = dtrTemp.Item(StringResources.Texto(8151)) + dtrTemp.Item(StringResources.Texto(8168))
                newrowTemp.Item(StringResources.Texto(5913)) = dtrTemp.Item(StringResources.Texto(8138))
            Else
                newrowTemp.Item(StringResources.Texto(4404)) = dtrTemp.Item(StringResources.Texto(8138)) - (dtrTemp.Item(StringResources.Texto(8151)) + dtrTemp.Item(StringResources.Texto(8168)))
                newrowTemp.Item(StringResources.Texto(5894)) = dtrTemp.Item(StringResources.Texto(8151)) + dtrTemp.Item(StringResources.Texto(8168))
                newrowTemp.Item(StringResources.Texto(5913)) = dtrTemp.Item(StringResources.Texto(8138))
            End If

            ' When the quantity column equals 4, the note starts with a resource prefix plus the
            ' value of column 11984. The suffix checks below append to that text instead of to an
            ' empty string.
            If dtrTemp.Item(StringResources.Texto(8083)) = 4 Then newrowTemp.Item(StringResources.Texto(5830)) = StringResources.Texto(11953) & dtrTemp.Item(StringResources.Texto(11984))

            ' The same seven-way CodigoVentaCOB test and helper call as in the first sale section.
            If CodigoVentaCOB = StringResources.Texto(8189) Or CodigoVentaCOB = StringResources.Texto(8196) Or CodigoVentaCOB.Contains(StringResources.Texto(8217)) Or CodigoVentaCOB.Contains(StringResources.Texto(8242)) Or CodigoVentaCOB.Contains(StringResources.Texto(8261)) Or CodigoVentaCOB.Contains(StringResources.Texto(8282)) Or CodigoVentaCOB.Contains(StringResources.Texto(8301)) Then
                If CajaQueries.NoEsElClienteContadoTransaccion(_database, dtrTemp.Item(StringResources.Texto(8320))) Then newrowTemp.Item(StringResources.Texto(5830)) = newrowTemp.Item(StringResources.Texto(5830)) & StringResources.Texto(8333)
            End If

            If Not IsDBNull(dtrTemp.Item(StringResources.Texto(8048))) And Not IsDBNull(dtrTemp.Item(StringResources.Texto(8083))) Then
                If dtrTemp.Item(StringResources.Texto(8048)) > 0 And dtrTemp.Item(StringResources.Texto(8083)) > 0 Then
                    newrowTemp.Item(StringResources.Texto(5830)) = newrowTemp.Item(StringResources.Texto(5830)) & StringResources.Texto(8333)
                End If
            End If

            If Not IsDBNull(dtrTemp.Item(StringResources.Texto(8103))) And Not IsDBNull(dtrTemp.Item(StringResources.Texto(8083))) Then
                If dtrTemp.Item(StringResources.Texto(8103)) > 0 And dtrTemp.Item(StringResources.Texto(8083)) > 0 Then
                    newrowTemp.Item(StringResources.Texto(5830)) = newrowTemp.Item(StringResources.Texto(5830)) & StringResources.Texto(8372)
                End If
            End If
            tablaTemp.Rows.Add(newrowTemp)
        Loop

        dtrTemp.Close()

        ' Mirrors the balance section above, but reads from the Texto(12001) base query and uses
        ' the second sale section's filter and closing clauses.
        sqltemporal = StringResources.Texto(12001) & Format(DateFrom, _dateFormat) & StringResources.Texto(1021) & Format(DateTo, _dateFormat) & StringResources.Texto(7637)
        sqltemporal = sqltemporal & IIf(_seriesFilter <> "", StringResources.Texto(11626) & _seriesFilter & StringResources.Texto(1098), "")
        sqltemporal = sqltemporal & IIf(_cashRegisterId > -1, StringResources.Texto(11703) & CStr(_cashRegisterId) & StringResources.Texto(1098), "")
        sqltemporal = sqltemporal & StringResources.Texto(11772)
        dtrTemp = _database.ConsultaBD_DataTableReader(sqltemporal)

        Do While dtrTemp.Read = True

            ' Counted per record, before any condition is checked, just as in the first balance
            ' section.
            totalTickets_Num += 1
            Dim SaldoInicial As Double = 0

            ' The helper is given the same arguments as in the first balance section, and a True
            ' result adds the negated SaldoInicial row.
            If (CajaQueries.NoEsElClienteContado(_database, dtrTemp.Item(StringResources.Texto(8320)), SaldoInicial, False)) = True Then
                newrowTemp = tablaTemp.NewRow
                newrowTemp.Item(StringResources.Texto(5774)) = dtrTemp.Item(StringResources.Texto(7878))
                newrowTemp.Item(StringResources.Texto(4360)) = dtrTemp.Item(StringResources.Texto(8320))
                newrowTemp.Item(StringResources.Texto(5787)) = dtrTemp.Item(StringResources.Texto(8320))

                newrowTemp.Item(StringResources.Texto(5802)) = IIf(dtrTemp.Item(StringResources.Texto(1767)).ToString.Trim() = "", StringResources.Texto(7912), dtrTemp.Item(StringResources.Texto(1767)))

                newrowTemp.Item(StringResources.Texto(5815)) = IIf(dtrTemp.Item(StringResources.Texto(7929)).ToString.Length = 0, "", dtrTemp.Item(StringResources.Texto(7929)))
                newrowTemp.Item(StringResources.Texto(5830)) = StringResources.Texto(9707)
                newrowTemp.Item(StringResources.Texto(5868)) = dtrTemp.Item(StringResources.Texto(7950))

                newrowTemp.Item(StringResources.Texto(5881)) = dtrTemp.Item(StringResources.Texto(7967))
                'Cantidad
                newrowTemp.Item(StringResources.Texto(4456)) = dtrTemp.Item(StringResources.Texto(8083))
                newrowTemp.Item(StringResources.Texto(4404)) = 0
                newrowTemp.Item(StringResources.Texto(5894)) = 0
                'Importe Saldo Inicial
                newrowTemp.Item(StringResources.Texto(5913)) = -SaldoInicial
                newrowTemp.Item(StringResources.Texto(1884)) = StringResources.Texto(9740)
                newrowTemp.Item(StringResources.Texto(1912)) = StringResources.Texto(9743)
                tablaTemp.Rows.Add(newrowTemp)

            End If

            ' A positive balance column adds a second row with the amount negated, just as in the
            ' first balance section.
            If Not IsDBNull(dtrTemp.Item(StringResources.Texto(7992))) Then
                If dtrTemp.Item(StringResources.Texto(7992)) > 0 Then
                    newrowTemp = tablaTemp.NewRow
                    newrowTemp.Item(StringResources.Texto(5774)) = dtrTemp.Item(StringResources.Texto(7878))
                    newrowTemp.Item(StringResources.Texto(4360)) = dtrTemp.Item(StringResources.Texto(8320))
                    newrowTemp.Item(StringResources.Texto(5787)) = dtrTemp.Item(StringResources.Texto(8320))
                    newrowTemp.Item(StringResources.Texto(5802)) = IIf(dtrTemp.Item(StringResources.Texto(1767)).ToString.Trim() = "", StringResources.Texto(7912), dtrTemp.Item(StringResources.Texto(1767)))

                    newrowTemp.Item(StringResources.Texto(5815)) = IIf(dtrTemp.Item(StringResources.Texto(7929)).ToString.Length = 0, "", dtrTemp.Item(StringResources.Texto(7929)))
                    newrowTemp.Item(StringResources.Texto(5830)) = StringResources.Texto(9780)
                    newrowTemp.Item(StringResources.Texto(5868)) = dtrTemp.Item(StringResources.Texto(7950))
                    newrowTemp.Item(StringResources.Texto(5881)) = ""
                    newrowTemp.Item(StringResources.Texto(4456)) = StringResources.Texto(9833)
                    newrowTemp.Item(StringResources.Texto(4404)) = -dtrTemp.Item(StringResources.Texto(7992))
                    newrowTemp.Item(StringResources.Texto(5894)) = 0
                    newrowTemp.Item(StringResources.Texto(5913)) = -dtrTemp.Item(StringResources.Texto(7992))
                    newrowTemp.Item(StringResources.Texto(1884)) = StringResources.Texto(9836)
                    newrowTemp.Item(StringResources.Texto(1912)) = StringResources.Texto(9841)
                    tablaTemp.Rows.Add(newrowTemp)
                End If
            End If

        Loop
        dtrTemp.Close()
        '----------------------------------------------------   TPV

        If CBTP Then
            'Dietas
            sqltemporal = StringResources.Texto(13347) & Format(DateFrom, _dateFormat) & StringResources.Texto(1021) & Format(DateTo, _dateFormat) & StringResources.Texto(14625) _
                & Format(DateFrom, _dateFormat) & StringResources.Texto(1021) & Format(DateTo, _dateFormat) & StringResources.Texto(14746)

            ' This section adds no series clause unless CBEMPRESA is also set, as tested below.
            sqltemporal = sqltemporal & IIf(_cashRegisterId > -1, StringResources.Texto(14755) & CStr(_cashRegisterId) & StringResources.Texto(1098), "")


            ' Both CBEMPRESA and a non-empty _seriesFilter are needed, and the series value is
            ' inserted twice.
            If CBEMPRESA And _seriesFilter <> "" Then
                sqltemporal = sqltemporal & StringResources.Texto(14844) & _seriesFilter & StringResources.Texto(14941) & _seriesFilter & StringResources.Texto(1098)
            End If
            sqltemporal = sqltemporal & StringResources.Texto(15000)
            dtrTemp = _database.ConsultaBD_DataTableReader(sqltemporal)

            ' One header record per loop. For each one, a separate detail query runs, and each
            ' detail line becomes its own row.
            Do While dtrTemp.Read = True

                ' Counted once per header, however many detail lines it has.
                totalTickets_Num += 1
                ' The detail query is keyed by the header's 7899 value, joined to the text without
                ' quotes.
                sqltemporal = StringResources.Texto(15033) & dtrTemp.Item(StringResources.Texto(7899))
                Dim ConsultaDietasDetalle As DataTableReader = _database.ConsultaBD_DataTableReader(sqltemporal)
                Do While ConsultaDietasDetalle.Read = True
                    newrowTemp = tablaTemp.NewRow
                    ' Falls back to column 1726 for the date when 7878 is null.
                    If IsDBNull(dtrTemp.Item(StringResources.Texto(7878))) Then
                        newrowTemp.Item(StringResources.Texto(5774)) = dtrTemp.Item(StringResources.Texto(1726))
                    Else
                        newrowTemp.Item(StringResources.Texto(5774)) = dtrTemp.Item(StringResources.Texto(7878))
                    End If
                    newrowTemp.Item(StringResources.Texto(4360)) = dtrTemp.Item(StringResources.Texto(8320))
                    newrowTemp.Item(StringResources.Texto(5787)) = dtrTemp.Item(StringResources.Texto(8320))

                    newrowTemp.Item(StringResources.Texto(5802)) = IIf(dtrTemp.Item(StringResources.Texto(1767)).ToString.Trim() = "", StringResources.Texto(7912), dtrTemp.Item(StringResources.Texto(1767)))

                    newrowTemp.Item(StringResources.Texto(5815)) = IIf(dtrTemp.Item(StringResources.Texto(7929)).ToString.Length = 0, "", dtrTemp.Item(StringResources.Texto(7929)))

                    ' The note joins two detail columns, 15158 and 11984, with a resource
                    ' separator between them.
                    newrowTemp.Item(StringResources.Texto(5830)) = ConsultaDietasDetalle.Item(StringResources.Texto(15158)) & StringResources.Texto(15175) & ConsultaDietasDetalle.Item(StringResources.Texto(11984))
                    newrowTemp.Item(StringResources.Texto(5868)) = ConsultaDietasDetalle.Item(StringResources.Texto(15182))
                    ' When the detail's 15211 flag equals -1, the description is looked up through
                    ' the helper using the customer key and two detail columns.
                    If ConsultaDietasDetalle.Item(StringResources.Texto(15211)) = -1 Then
                        newrowTemp.Item(StringResources.Texto(5868)) = CajaQueries.DescripcionArticulo(_database, dtrTemp.Item(StringResources.Texto(8320)), ConsultaDietasDetalle.Item(StringResources.Texto(15234)), ConsultaDietasDetalle.Item(StringResources.Texto(15247)), False)
                    End If

                    newrowTemp.Item(StringResources.Texto(5881)) = dtrTemp.Item(StringResources.Texto(7967))

                    'Cantidad
                    newrowTemp.Item(StringResources.Texto(4456)) = dtrTemp.Item(StringResources.Texto(8083))
                    ' The same split as in the sale sections, applied to the detail line. For
                    ' example, a total of 20 with parts 12 and 3 gives 5, 15 and 20.
                    newrowTemp.Item(StringResources.Texto(4404)) = ConsultaDietasDetalle.Item(StringResources.Texto(8138)) - (ConsultaDietasDetalle.Item(StringResources.Texto(8151)) + ConsultaDietasDetalle.Item(StringResources.Texto(8168)))
                    newrowTemp.Item(StringResources.Texto(5894)) = ConsultaDietasDetalle.Item(StringResources.Texto(8151)) + ConsultaDietasDetalle.Item(StringResources.Texto(8168))
                    newrowTemp.Item(StringResources.Texto(5913)) = ConsultaDietasDetalle.Item(StringResources.Texto(8138))

                    ' Sorts the detail's full amount into one accumulator according to the value
                    ' of column 15247. Values that match none of the cases add to no accumulator,
                    ' but the row is still added.
                    Select Case ConsultaDietasDetalle.Item(StringResources.Texto(15247))
                        Case StringResources.Texto(15268), StringResources.Texto(15271), StringResources.Texto(15274)
                            ' In the first group, lines whose 15234 value equals 2 are left out of
                            ' both Efectivo and TotalEfectivoDevuelto.
                            If ConsultaDietasDetalle.Item(StringResources.Texto(15234)) <> 2 Then
                                Efectivo = Efectivo + ConsultaDietasDetalle.Item(StringResources.Texto(8138))
                                ' Adds the 15158 value times 1, so TotalEfectivoDevuelto sums
                                ' those values directly.
                                TotalEfectivoDevuelto = TotalEfectivoDevuelto + (1 * ConsultaDietasDetalle.Item(StringResources.Texto(15158)))
                            End If
                        Case StringResources.Texto(15279)
                            ' The card total takes the full line amount. DevueltoEnTarjeta is
                            ' worked out separately, from a helper price multiplied by 15158.
                            Visa = Visa + ConsultaDietasDetalle.Item(StringResources.Texto(8138))

                            ' When CodigoVentaCOB contains any of three substrings, the helper
                            ' gets an extra argument: the detail's 15282 value, or a resource
                            ' default when that is null. For example, a helper result of 3 with
                            ' 15158 equal to 2 adds 6.
                            If CodigoVentaCOB.Contains(StringResources.Texto(8261)) Or CodigoVentaCOB.Contains(StringResources.Texto(8282)) Or CodigoVentaCOB.Contains(StringResources.Texto(8301)) Then
                                DevueltoEnTarjeta = DevueltoEnTarjeta + (CajaQueries.ImporteArticuloVISA(_database, ConsultaDietasDetalle.Item(StringResources.Texto(15234)), IIf(IsDBNull(ConsultaDietasDetalle.Item(StringResources.Texto(15282))), StringResources.Texto(15317), ConsultaDietasDetalle.Item(StringResources.Texto(15282)))) * ConsultaDietasDetalle.Item(StringResources.Texto(15158)))
                            Else
                                DevueltoEnTarjeta = DevueltoEnTarjeta + (CajaQueries.ImporteArticuloVISA(_database, ConsultaDietasDetalle.Item(StringResources.Texto(15234))) * ConsultaDietasDetalle.Item(StringResources.Texto(15158)))
                            End If


                        ' Three values of column 15247 all go to ChequesNum.
                        Case StringResources.Texto(15322), StringResources.Texto(15325), StringResources.Texto(15330)
                            ChequesNum = ChequesNum + ConsultaDietasDetalle.Item(StringResources.Texto(8138))
                        Case StringResources.Texto(15337)
                            OtrosMedios = OtrosMedios + ConsultaDietasDetalle.Item(StringResources.Texto(8138))
                    End Select

                    newrowTemp.Item(StringResources.Texto(1884)) = StringResources.Texto(15346)
                    newrowTemp.Item(StringResources.Texto(1912)) = StringResources.Texto(15349)

                    tablaTemp.Rows.Add(newrowTemp)

                Loop

                ' Reset to 0 for every header, so a value left by the previous header is never
                ' reused.
                Dim SaldoInicial As Double = 0

                ' The opening-balance row is added once per header, after all of its detail rows.
                If (CajaQueries.NoEsElClienteContado(_database, dtrTemp.Item(StringResources.Texto(8320)), SaldoInicial, False)) Then
                    newrowTemp = tablaTemp.NewRow
                    newrowTemp.Item(StringResources.Texto(5774)) = dtrTemp.Item(StringResources.Texto(7878))
                    newrowTemp.Item(StringResources.Texto(4360)) = dtrTemp.Item(StringResources.Texto(8320))
                    newrowTemp.Item(StringResources.Texto(5787)) = dtrTemp.Item(StringResources.Texto(8320))
                    newrowTemp.Item(StringResources.Texto(5802)) = IIf(dtrTemp.Item(StringResources.Texto(1767)).ToString.Trim() = "", StringResources.Texto(7912), dtrTemp.Item(StringResources.Texto(1767)))

                    newrowTemp.Item(StringResources.Texto(5815)) = IIf(dtrTemp.Item(StringResources.Texto(7929)).ToString.Length = 0, "", dtrTemp.Item(StringResources.Texto(7929)))
                    newrowTemp.Item(StringResources.Texto(5830)) = StringResources.Texto(9707)
                    ' Unlike the other opening-balance rows, this one takes its description from
                    ' column 15390, not 7950.
                    newrowTemp.Item(StringResources.Texto(5868)) = dtrTemp.Item(StringResources.Texto(15390))
                    newrowTemp.Item(StringResources.Texto(5881)) = dtrTemp.Item(StringResources.Texto(7967))
                    'Cantidad
                    newrowTemp.Item(StringResources.Texto(4456)) = dtrTemp.Item(StringResources.Texto(8083))
                    newrowTemp.Item(StringResources.Texto(4404)) = 0
                    newrowTemp.Item(StringResources.Texto(5894)) = 0
                    'Importe Saldo Inicial
                    newrowTemp.Item(StringResources.Texto(5913)) = -SaldoInicial
                    newrowTemp.Item(StringResources.Texto(1884)) = StringResources.Texto(9740)
                    newrowTemp.Item(StringResources.Texto(1912)) = StringResources.Texto(9743)
                    tablaTemp.Rows.Add(newrowTemp)

                End If

                'Muestra el saldo
                If dtrTemp.Item(StringResources.Texto(15407)) > 0 Then
                    newrowTemp = tablaTemp.NewRow
                    newrowTemp.Item(StringResources.Texto(5774)) = dtrTemp.Item(StringResources.Texto(7878))
                    newrowTemp.Item(StringResources.Texto(4360)) = dtrTemp.Item(StringResources.Texto(8320))
                    newrowTemp.Item(StringResources.Texto(5787)) = dtrTemp.Item(StringResources.Texto(8320))
                    newrowTemp.Item(StringResources.Texto(5802)) = IIf(dtrTemp.Item(StringResources.Texto(1767)).ToString.Trim() = "", StringResources.Texto(7912), dtrTemp.Item(StringResources.Texto(1767)))

                    newrowTemp.Item(StringResources.Texto(5815)) = IIf(dtrTemp.Item(StringResources.Texto(7929)).ToString.Length = 0, "", dtrTemp.Item(StringResources.Texto(7929)))
                    newrowTemp.Item(StringResources.Texto(5830)) = StringResources.Texto(9780)
                    newrowTemp.Item(StringResources.Texto(5868)) = dtrTemp.Item(StringResources.Texto(7950))
                    newrowTemp.Item(StringResources.Texto(5881)) = ""
                    newrowTemp.Item(StringResources.Texto(4456)) = StringResources.Texto(9833)
                    newrowTemp.Item(StringResources.Texto(4404)) = -dtrTemp.Item(StringResources.Texto(15407))
                    newrowTemp.Item(StringResources.Texto(5894)) = 0
                    'Importe Saldo Inicial
                    newrowTemp.Item(StringResources.Texto(5913)) = -dtrTemp.Item(StringResources.Texto(15407))
                    newrowTemp.Item(StringResources.Texto(1884)) = StringResources.Texto(9836)
                    newrowTemp.Item(StringResources.Texto(1912)) = StringResources.Texto(9841)
                    tablaTemp.Rows.Add(newrowTemp)
                End If


            Loop

        End If
        '----------------------------------------------------
        'Aqui meto las ganancias de las dietas

        'tipoticketdieta
        sqltemporal = StringResources.Texto(15428) & Format(DateFrom, _dateFormat) & StringResources.Texto(1021) & Format(DateTo, _dateFormat) & StringResources.Texto(7637)
        ' The register clause comes from Texto(16798); the series clause below applies only with
        ' CBEMPRESA.
        sqltemporal = sqltemporal & IIf(_cashRegisterId > -1, StringResources.Texto(16798) & CStr(_cashRegisterId) & StringResources.Texto(1098), "")

        If CBEMPRESA = True And _seriesFilter <> "" Then
            ' The series value is inserted five times, between separate resource fragments.
            sqltemporal = sqltemporal & StringResources.Texto(16855) & _seriesFilter & StringResources.Texto(16924) & _seriesFilter & StringResources.Texto(16999) & _seriesFilter & StringResources.Texto(17066) & _seriesFilter & StringResources.Texto(17133) & _seriesFilter & StringResources.Texto(1098)
        End If

        dtrTemp = _database.ConsultaBD_DataTableReader(sqltemporal)

        Do While dtrTemp.Read = True

            newrowTemp = tablaTemp.NewRow()
            ' The date comes from column 1726, and both id columns come from 17198.
            newrowTemp.Item(StringResources.Texto(5774)) = dtrTemp.Item(StringResources.Texto(1726))
            newrowTemp.Item(StringResources.Texto(4360)) = dtrTemp.Item(StringResources.Texto(17198))
            newrowTemp.Item(StringResources.Texto(5787)) = dtrTemp.Item(StringResources.Texto(17198))
            newrowTemp.Item(StringResources.Texto(5802)) = dtrTemp.Item(StringResources.Texto(17215))
            newrowTemp.Item(StringResources.Texto(5815)) = IIf(dtrTemp.Item(StringResources.Texto(7929)).ToString.Length = 0, "", dtrTemp.Item(StringResources.Texto(7929)))
            ' The note is a resource prefix followed by the record's 17291 value.
            newrowTemp.Item(StringResources.Texto(5830)) = StringResources.Texto(17236) & dtrTemp.Item(StringResources.Texto(17291))
            newrowTemp.Item(StringResources.Texto(5881)) = dtrTemp.Item(StringResources.Texto(17314))
            newrowTemp.Item(StringResources.Texto(4456)) = dtrTemp.Item(StringResources.Texto(17331))
            ' The amount goes in with its sign unchanged, unlike the negated rows of the other
            ' sections, and the tax column is 0.
            newrowTemp.Item(StringResources.Texto(4404)) = dtrTemp.Item(StringResources.Texto(5958))
            newrowTemp.Item(StringResources.Texto(5894)) = 0
            newrowTemp.Item(StringResources.Texto(5913)) = dtrTemp.Item(StringResources.Texto(5958))
            newrowTemp.Item(StringResources.Texto(1884)) = StringResources.Texto(17352)
            newrowTemp.Item(StringResources.Texto(1912)) = StringResources.Texto(17355)
            newrowTemp.Item(StringResources.Texto(5868)) = dtrTemp.Item(StringResources.Texto(5935))

            ' For example, records with amounts 10 and 5 make Cont 15, the same sum that appears
            ' in the rows.
            Cont = Cont + dtrTemp.Item(StringResources.Texto(5958))
            tablaTemp.Rows.Add(newrowTemp)

        Loop

        'tipoticketManual
        sqltemporal = StringResources.Texto(17410) & Format(DateFrom, _dateFormat) & StringResources.Texto(1021) & Format(DateTo, _dateFormat) & StringResources.Texto(18124)
        sqltemporal = sqltemporal & IIf(_cashRegisterId > -1, StringResources.Texto(18193) & CStr(_cashRegisterId) & StringResources.Texto(1098), "")

        If (CBEMPRESA = True) And (_seriesFilter <> "") Then
            ' The series value is inserted three times when CBEMPRESA is set and a series is
            ' given.
            sqltemporal = sqltemporal & StringResources.Texto(18254) & _seriesFilter & StringResources.Texto(18327) & _seriesFilter & StringResources.Texto(18390) & _seriesFilter & StringResources.Texto(1098)
        End If

        sqltemporal = sqltemporal & StringResources.Texto(15000)
        dtrTemp = _database.ConsultaBD_DataTableReader(sqltemporal)

        Do While dtrTemp.Read = True

            ' The detail query is keyed by the header's 7899 value. With CBEMPRESA and a series,
            ' the same series clause used in later sections is appended.
            sqltemporal = StringResources.Texto(18455) & dtrTemp.Item(StringResources.Texto(7899))

            If CBEMPRESA = True And _seriesFilter <> "" Then
                sqltemporal = sqltemporal & StringResources.Texto(18554) & _seriesFilter & StringResources.Texto(1098)
            End If


            ' A new reader is opened for each header's detail lines.
            Dim Dtr1 As DataTableReader = _database.ConsultaBD_DataTableReader(sqltemporal)
            Do While Dtr1.Read

                newrowTemp = tablaTemp.NewRow

                newrowTemp.Item(StringResources.Texto(5774)) = dtrTemp.Item(StringResources.Texto(7878))
                newrowTemp.Item(StringResources.Texto(4360)) = dtrTemp.Item(StringResources.Texto(8320))
                ' The second id column joins the customer key and column 18604 with a resource
                ' separator.
                newrowTemp.Item(StringResources.Texto(5787)) = dtrTemp.Item(StringResources.Texto(8320)) & StringResources.Texto(18597) & dtrTemp.Item(StringResources.Texto(18604))
                newrowTemp.Item(StringResources.Texto(5802)) = IIf(dtrTemp.Item(StringResources.Texto(1767)).ToString.Trim() = "", StringResources.Texto(7912), dtrTemp.Item(StringResources.Texto(1767)))
                newrowTemp.Item(StringResources.Texto(5815)) = IIf(dtrTemp.Item(StringResources.Texto(7929)).ToString.Length = 0, "", dtrTemp.Item(StringResources.Texto(7929)))
                ' The note is a resource prefix plus the detail's 11984 value; a later check may
                ' replace it.
                newrowTemp.Item(StringResources.Texto(5830)) = StringResources.Texto(18627) & Dtr1.Item(StringResources.Texto(11984))
                newrowTemp.Item(StringResources.Texto(5868)) = Dtr1.Item(StringResources.Texto(15182))
                newrowTemp.Item(StringResources.Texto(5881)) = dtrTemp.Item(StringResources.Texto(7967))
                newrowTemp.Item(StringResources.Texto(4456)) = dtrTemp.Item(StringResources.Texto(8083))

                ' A null 18642 value becomes the resource default, so it takes the same branch as
                ' a record whose description already equals that default.
                Dim DescripcionIva As String = IIf(IsDBNull(dtrTemp.Item(StringResources.Texto(18642))), StringResources.Texto(18681), dtrTemp.Item(StringResources.Texto(18642)))
                ' Each part is passed to a Math member named by a resource string through late
                ' binding, and the result is converted to Double. The branches below either keep
                ' these values or replace them with the raw column values.
                Dim Importe As Double = CDbl(NewLateBinding.LateGet(Nothing, GetType(Math), StringResources.Texto(18686), New Object() {Dtr1.Item(StringResources.Texto(8151))}, Nothing, Nothing, Nothing))
                Dim Iva As Double = CDbl(NewLateBinding.LateGet(Nothing, GetType(Math), StringResources.Texto(18686), New Object() {Dtr1.Item(StringResources.Texto(8168))}, Nothing, Nothing, Nothing))
                Dim ImporteTotal As Double = CDbl(NewLateBinding.LateGet(Nothing, GetType(Math), StringResources.Texto(18686), New Object() {Dtr1.Item(StringResources.Texto(8138))}, Nothing, Nothing, Nothing))

                ' Four amount layouts follow, chosen by impuestoincluido, by whether
                ' DescripcionIva equals the default, and by the sign of the total.
                If impuestoincluido = True Then
                    If DescripcionIva = StringResources.Texto(18681) Then
                        Importe = Dtr1.Item(StringResources.Texto(8151))
                        Iva = Dtr1.Item(StringResources.Texto(8168))
                        ImporteTotal = Dtr1.Item(StringResources.Texto(8138))
                        ' With tax included and the default description, a positive total keeps
                        ' the sale-section layout. For example, total 50 with parts 30 and 5 gives
                        ' 15, 35 and 50.
                        If ImporteTotal > 0 Then
                            newrowTemp.Item(StringResources.Texto(4404)) = (ImporteTotal - Importe - Iva)
                            newrowTemp.Item(StringResources.Texto(5894)) = (Importe + Iva)
                            newrowTemp.Item(StringResources.Texto(5913)) = ImporteTotal
                        Else
                            newrowTemp.Item(StringResources.Texto(4404)) = (ImporteTotal + Importe + Iva)
                            newrowTemp.Item(StringResources.Texto(5894)) = (-Importe - Iva)
                            newrowTemp.Item(StringResources.Texto(5913)) = (ImporteTotal)
                        End If

                    Else
                        newrowTemp.Item(StringResources.Texto(4404)) = (-ImporteTotal + Importe + Iva)
                        Importe = (-Importe)
                        Iva = (-Iva)
                        newrowTemp.Item(StringResources.Texto(5894)) = (Importe + Iva)
                        newrowTemp.Item(StringResources.Texto(5913)) = (-ImporteTotal)
                    End If
                Else
                    If DescripcionIva = StringResources.Texto(18681) Then
                        Importe = Dtr1.Item(StringResources.Texto(8151))
                        Iva = Dtr1.Item(StringResources.Texto(8168))
                        ImporteTotal = Dtr1.Item(StringResources.Texto(8138))
                        If ImporteTotal > 0 Then
                            newrowTemp.Item(StringResources.Texto(4404)) = (ImporteTotal)
                            newrowTemp.Item(StringResources.Texto(5894)) = (Importe + Iva)
                            newrowTemp.Item(StringResources.Texto(5913)) = (ImporteTotal + Importe + Iva)
                        Else
                            newrowTemp.Item(StringResources.Texto(4404)) = (ImporteTotal)
                            newrowTemp.Item(StringResources.Texto(5894)) = (-Importe - Iva)
                            newrowTemp.Item(StringResources.Texto(5913)) = (ImporteTotal - Importe - Iva)
                        End If

                    Else
                        newrowTemp.Item(StringResources.Texto(4404)) = (-ImporteTotal)
                        Importe = (-Importe)
                        Iva = (-Iva)
                        newrowTemp.Item(StringResources.Texto(5894)) = (Importe + Iva)
                        newrowTemp.Item(StringResources.Texto(5913)) = (-ImporteTotal + Importe + Iva)
                    End If
                End If

                ' The same case values as the CBTP detail sort, but here each amount is
                ' subtracted, so a line counted in both places nets to 0. This group has no
                ' exclusion for 15234 equal to 2.
                Select Case Dtr1.Item(StringResources.Texto(15247))

                    Case StringResources.Texto(15268), StringResources.Texto(15271), StringResources.Texto(15274)
                        Efectivo = Efectivo - Dtr1.Item(StringResources.Texto(8138))
                        TotalEfectivoDevuelto = TotalEfectivoDevuelto - 1 * Dtr1.Item(StringResources.Texto(15158))
                    Case StringResources.Texto(15279)
                        Visa = Visa - Dtr1.Item(StringResources.Texto(8138))
                        ' Subtracts the helper price times 15158, choosing the helper arguments by
                        ' the same CodigoVentaCOB test as in the CBTP block.
                        If CodigoVentaCOB.Contains(StringResources.Texto(8261)) Or CodigoVentaCOB.Contains(StringResources.Texto(8282)) Or CodigoVentaCOB.Contains(StringResources.Texto(8301)) Then
                            DevueltoEnTarjeta = DevueltoEnTarjeta - CajaQueries.ImporteArticuloVISA(_database, Dtr1.Item(StringResources.Texto(15234)), IIf(IsDBNull(Dtr1.Item(StringResources.Texto(15282))), StringResources.Texto(15317), Dtr1.Item(StringResources.Texto(15282)))) * Dtr1.Item(StringResources.Texto(15158))
                        Else
                            DevueltoEnTarjeta = DevueltoEnTarjeta - CajaQueries.ImporteArticuloVISA(_database, Dtr1.Item(StringResources.Texto(15234))) * Dtr1.Item(StringResources.Texto(15158))
                        End If
                    Case StringResources.Texto(15322), StringResources.Texto(15325), StringResources.Texto(15330)
                        ChequesNum = ChequesNum - Dtr1.Item(StringResources.Texto(8138))
                    Case StringResources.Texto(15337)
                        OtrosMedios = OtrosMedios - Dtr1.Item(StringResources.Texto(8138))
                End Select

                ' When 15247 equals one more resource value, the note is replaced by another
                ' prefix plus the detail's 11984 value.
                If Dtr1.Item(StringResources.Texto(15247)) = StringResources.Texto(18693) Then newrowTemp.Item(StringResources.Texto(5830)) = StringResources.Texto(18698) & Dtr1.Item(StringResources.Texto(11984))

                newrowTemp.Item(StringResources.Texto(1884)) = StringResources.Texto(18735)
                ' A header whose 18738 flag is False gets one kind label. Otherwise the label
                ' depends on FacturasPeruChile.
                If dtrTemp.Item(StringResources.Texto(18738)) = False Then
                    newrowTemp.Item(StringResources.Texto(1912)) = StringResources.Texto(18771)
                Else
                    If FacturasPeruChile Then
                        newrowTemp.Item(StringResources.Texto(1912)) = StringResources.Texto(18882)
                    Else
                        newrowTemp.Item(StringResources.Texto(1912)) = StringResources.Texto(18997)
                    End If
                End If
                tablaTemp.Rows.Add(newrowTemp)

            Loop

        Loop

        ' Each record adds one row with 0 as its ids and its amount negated, while Devolue adds up
        ' the positive amount. For example, amounts 7 and 3 give rows of -7 and -3 and a Devolue
        ' of 10.
        sqltemporal = StringResources.Texto(19112) & Format(DateFrom, _dateFormat) & StringResources.Texto(1021) & Format(DateTo, _dateFormat) & StringResources.Texto(7637)


        ' The register clause is Texto(19468); the series clause applies only with CBEMPRESA.
        sqltemporal = sqltemporal & IIf(_cashRegisterId > -1, StringResources.Texto(19468) & CStr(_cashRegisterId) & StringResources.Texto(1098), "")

        If CBEMPRESA And _seriesFilter <> "" Then
            sqltemporal = sqltemporal & StringResources.Texto(18554) & _seriesFilter & StringResources.Texto(1098)
        End If

        dtrTemp = _database.ConsultaBD_DataTableReader(sqltemporal)


        Do While dtrTemp.Read = True

            newrowTemp = tablaTemp.NewRow

            newrowTemp.Item(StringResources.Texto(5774)) = dtrTemp.Item(StringResources.Texto(1726))
            newrowTemp.Item(StringResources.Texto(4360)) = 0
            newrowTemp.Item(StringResources.Texto(5787)) = 0

            newrowTemp.Item(StringResources.Texto(5802)) = ""

            newrowTemp.Item(StringResources.Texto(5815)) = ""

            ' The note comes straight from column 1822, with no prefix.
            newrowTemp.Item(StringResources.Texto(5830)) = dtrTemp.Item(StringResources.Texto(1822))


            newrowTemp.Item(StringResources.Texto(5868)) = dtrTemp.Item(StringResources.Texto(5935))


            newrowTemp.Item(StringResources.Texto(5881)) = ""


            newrowTemp.Item(StringResources.Texto(4456)) = ""


            newrowTemp.Item(StringResources.Texto(4404)) = -dtrTemp.Item(StringResources.Texto(5958))
            newrowTemp.Item(StringResources.Texto(5894)) = 0
            newrowTemp.Item(StringResources.Texto(5913)) = -dtrTemp.Item(StringResources.Texto(5958))
            newrowTemp.Item(StringResources.Texto(1884)) = StringResources.Texto(19513)
            newrowTemp.Item(StringResources.Texto(1912)) = StringResources.Texto(19516)
            Devolue = Devolue + dtrTemp.Item(StringResources.Texto(5958))
            tablaTemp.Rows.Add(newrowTemp)

        Loop

        ' Like the opening row, this section runs only when both bounds are the same instant.
        If Date.Compare(DateFrom, DateTo) = 0 Then

            ' The date range is inserted even though both bounds are equal here.
            sqltemporal = StringResources.Texto(19545) & Format(DateFrom, _dateFormat) & StringResources.Texto(1021) & Format(DateTo, _dateFormat) & StringResources.Texto(19921)

            sqltemporal = sqltemporal & IIf(_cashRegisterId > -1, StringResources.Texto(19928) & CStr(_cashRegisterId) & StringResources.Texto(1098), "")

            If CBEMPRESA = True And _seriesFilter <> "" Then
                sqltemporal = sqltemporal & StringResources.Texto(18554) & _seriesFilter & StringResources.Texto(1098)
            End If

            dtrTemp = _database.ConsultaBD_DataTableReader(sqltemporal)

            Do While dtrTemp.Read = True

                newrowTemp = tablaTemp.NewRow

                newrowTemp.Item(StringResources.Texto(5774)) = dtrTemp.Item(StringResources.Texto(1726))
                newrowTemp.Item(StringResources.Texto(4360)) = 0
                newrowTemp.Item(StringResources.Texto(5787)) = 0
                newrowTemp.Item(StringResources.Texto(5802)) = ""
                newrowTemp.Item(StringResources.Texto(5815)) = ""
                newrowTemp.Item(StringResources.Texto(5830)) = StringResources.Texto(19979)
                newrowTemp.Item(StringResources.Texto(5868)) = dtrTemp.Item(StringResources.Texto(5935))
                newrowTemp.Item(StringResources.Texto(5881)) = ""
                newrowTemp.Item(StringResources.Texto(4456)) = ""
                ' Negated into both amount columns while DevuelveAlmacen adds up the positive
                ' value.
                newrowTemp.Item(StringResources.Texto(4404)) = -dtrTemp.Item(StringResources.Texto(5958))
                newrowTemp.Item(StringResources.Texto(5894)) = 0
                newrowTemp.Item(StringResources.Texto(5913)) = -dtrTemp.Item(StringResources.Texto(5958))
                newrowTemp.Item(StringResources.Texto(1884)) = StringResources.Texto(19996)
                newrowTemp.Item(StringResources.Texto(1912)) = StringResources.Texto(19999)

                DevuelveAlmacen = DevuelveAlmacen + dtrTemp.Item(StringResources.Texto(5958))
                tablaTemp.Rows.Add(newrowTemp)
            Loop
        End If

        ' Each of the next three sections adds one row per record with quantity -1 and the amount
        ' column negated. They differ in the base query, the closing clause and the labels.
        sqltemporal = StringResources.Texto(20034) & Format(DateFrom, _dateFormat) & StringResources.Texto(1021) & Format(DateTo, _dateFormat) & StringResources.Texto(20520)

        sqltemporal = sqltemporal & IIf(_cashRegisterId > -1, StringResources.Texto(20579) & CStr(_cashRegisterId) & StringResources.Texto(1098), "")

        If CBEMPRESA = True And _seriesFilter <> "" Then
            sqltemporal = sqltemporal & StringResources.Texto(18554) & _seriesFilter & StringResources.Texto(1098)
        End If

        sqltemporal = sqltemporal & StringResources.Texto(15000)

        dtrTemp = _database.ConsultaBD_DataTableReader(sqltemporal)

        Do While dtrTemp.Read() = True


            newrowTemp = tablaTemp.NewRow

            newrowTemp.Item(StringResources.Texto(5774)) = dtrTemp.Item(StringResources.Texto(7878))

            newrowTemp.Item(StringResources.Texto(4360)) = dtrTemp.Item(StringResources.Texto(7899))
            newrowTemp.Item(StringResources.Texto(5787)) = dtrTemp.Item(StringResources.Texto(7899))

            newrowTemp.Item(StringResources.Texto(5802)) = IIf(dtrTemp.Item(StringResources.Texto(1767)).ToString.Trim() = "", StringResources.Texto(7912), dtrTemp.Item(StringResources.Texto(1767)))

            newrowTemp.Item(StringResources.Texto(5815)) = IIf(dtrTemp.Item(StringResources.Texto(7929)).ToString.Length = 0, "", dtrTemp.Item(StringResources.Texto(7929)))
            ' The note and the reference column are fixed resource texts.
            newrowTemp.Item(StringResources.Texto(5830)) = StringResources.Texto(20644)

            newrowTemp.Item(StringResources.Texto(5868)) = dtrTemp.Item(StringResources.Texto(7950))
            newrowTemp.Item(StringResources.Texto(5881)) = StringResources.Texto(20695)
            ' For example, a 20724 value of 9 gives a row of quantity -1 with -9, 0 and -9.
            newrowTemp.Item(StringResources.Texto(4456)) = -1
            newrowTemp.Item(StringResources.Texto(4404)) = -dtrTemp.Item(StringResources.Texto(20724))
            newrowTemp.Item(StringResources.Texto(5894)) = 0
            newrowTemp.Item(StringResources.Texto(5913)) = -dtrTemp.Item(StringResources.Texto(20724))
            newrowTemp.Item(StringResources.Texto(1884)) = StringResources.Texto(20759)
            newrowTemp.Item(StringResources.Texto(1912)) = StringResources.Texto(20764)
            tablaTemp.Rows.Add(newrowTemp)

        Loop

        ' Same row layout as the section above, but with its own base query and register clause
        ' Texto(21333), and a different kind label.
        sqltemporal = StringResources.Texto(20835) & Format(DateFrom, _dateFormat) & StringResources.Texto(1021) & Format(DateTo, _dateFormat) & StringResources.Texto(20520)

        sqltemporal = sqltemporal & IIf(_cashRegisterId > -1, StringResources.Texto(21333) & CStr(_cashRegisterId) & StringResources.Texto(1098), "")

        If CBEMPRESA = True And _seriesFilter <> "" Then
            sqltemporal = sqltemporal & StringResources.Texto(18554) & _seriesFilter & StringResources.Texto(1098)
        End If

        sqltemporal = sqltemporal & StringResources.Texto(15000)

        dtrTemp = _database.ConsultaBD_DataTableReader(sqltemporal)

        Do While dtrTemp.Read() = True

            newrowTemp = tablaTemp.NewRow

            newrowTemp.Item(StringResources.Texto(5774)) = dtrTemp.Item(StringResources.Texto(7878))
            newrowTemp.Item(StringResources.Texto(4360)) = dtrTemp.Item(StringResources.Texto(7899))
            newrowTemp.Item(StringResources.Texto(5787)) = dtrTemp.Item(StringResources.Texto(7899))


            newrowTemp.Item(StringResources.Texto(5802)) = IIf(dtrTemp.Item(StringResources.Texto(1767)).ToString.Trim() = "", StringResources.Texto(7912), dtrTemp.Item(StringResources.Texto(1767)))

            newrowTemp.Item(StringResources.Texto(5815)) = IIf(dtrTemp.Item(StringResources.Texto(7929)).ToString.Length = 0, "", dtrTemp.Item(StringResources.Texto(7929)))
            newrowTemp.Item(StringResources.Texto(5830)) = StringResources.Texto(20644)

            newrowTemp.Item(StringResources.Texto(5868)) = dtrTemp.Item(StringResources.Texto(7950))
            newrowTemp.Item(StringResources.Texto(5881)) = StringResources.Texto(20695)
            newrowTemp.Item(StringResources.Texto(4456)) = -1
            newrowTemp.Item(StringResources.Texto(4404)) = -dtrTemp.Item(StringResources.Texto(20724))
            newrowTemp.Item(StringResources.Texto(5894)) = 0
            newrowTemp.Item(StringResources.Texto(5913)) = -dtrTemp.Item(StringResources.Texto(20724))
            newrowTemp.Item(StringResources.Texto(1884)) = StringResources.Texto(20759)
            newrowTemp.Item(StringResources.Texto(1912)) = StringResources.Texto(21402)
            tablaTemp.Rows.Add(newrowTemp)

        Loop

        ' Shares its base text and register clause with the section at the top of this group but
        ' ends with Texto(21475). It reads its amount from column 21614 instead of 20724.
        sqltemporal = StringResources.Texto(20034) & Format(DateFrom, _dateFormat) & StringResources.Texto(1021) & Format(DateTo, _dateFormat) & StringResources.Texto(21475)

        sqltemporal = sqltemporal & IIf(_cashRegisterId > -1, StringResources.Texto(20579) & CStr(_cashRegisterId) & StringResources.Texto(1098), "")

        If CBEMPRESA = True And _seriesFilter <> "" Then
            sqltemporal = sqltemporal & StringResources.Texto(18554) & _seriesFilter & StringResources.Texto(1098)
        End If

        sqltemporal = sqltemporal & StringResources.Texto(15000)

        dtrTemp = _database.ConsultaBD_DataTableReader(sqltemporal)

        Do While dtrTemp.Read() = True

            newrowTemp = tablaTemp.NewRow

            newrowTemp.Item(StringResources.Texto(5774)) = dtrTemp.Item(StringResources.Texto(7878))
            newrowTemp.Item(StringResources.Texto(4360)) = dtrTemp.Item(StringResources.Texto(7899))
            newrowTemp.Item(StringResources.Texto(5787)) = dtrTemp.Item(StringResources.Texto(7899))

            newrowTemp.Item(StringResources.Texto(5802)) = IIf(dtrTemp.Item(StringResources.Texto(1767)).ToString.Trim() = "", StringResources.Texto(7912), dtrTemp.Item(StringResources.Texto(1767)))

            newrowTemp.Item(StringResources.Texto(5815)) = IIf(dtrTemp.Item(StringResources.Texto(7929)).ToString.Length = 0, "", dtrTemp.Item(StringResources.Texto(7929)))
            newrowTemp.Item(StringResources.Texto(5830)) = StringResources.Texto(21534)

            newrowTemp.Item(StringResources.Texto(5868)) = dtrTemp.Item(StringResources.Texto(7950))
            newrowTemp.Item(StringResources.Texto(5881)) = StringResources.Texto(21585)
            newrowTemp.Item(StringResources.Texto(4456)) = -1
            ' For example, a 21614 value of 4 gives -4, 0 and -4, with quantity -1.
            newrowTemp.Item(StringResources.Texto(4404)) = -dtrTemp.Item(StringResources.Texto(21614))
            newrowTemp.Item(StringResources.Texto(5894)) = 0
            newrowTemp.Item(StringResources.Texto(5913)) = -dtrTemp.Item(StringResources.Texto(21614))
            newrowTemp.Item(StringResources.Texto(1884)) = StringResources.Texto(21649)
            newrowTemp.Item(StringResources.Texto(1912)) = StringResources.Texto(21654)
            tablaTemp.Rows.Add(newrowTemp)

        Loop

        ' Inserts every row added since Fill in one call, using the generated INSERT. The totals
        ' below are written only after this call.
        Act = cmdTemp.Update(tablaTemp)

        ' Cheques and other payments are folded into Efectivo before it is written, so the written
        ' cash figure includes them.
        Efectivo = Efectivo + ChequesNum + OtrosMedios
        ' Each total is turned into text with CStr, which follows the current thread culture, and
        ' then one resource substring is replaced with another before the text is appended to the
        ' statement.
        ConexionBD_2.GrabacionBD(StringResources.Texto(21725) & Replace(CStr(Efectivo), StringResources.Texto(21792), StringResources.Texto(4528)))

        ConexionBD_2.GrabacionBD(StringResources.Texto(21795) & Replace(CStr(Visa), StringResources.Texto(21792), StringResources.Texto(4528)))
        ConexionBD_2.GrabacionBD(StringResources.Texto(21862) & Replace(CStr(DevueltoEnTarjeta), StringResources.Texto(21792), StringResources.Texto(4528)))
        ConexionBD_2.GrabacionBD(StringResources.Texto(21925) & Replace(CStr(TotalEfectivoDevuelto), StringResources.Texto(21792), StringResources.Texto(4528)))
        ConexionBD_2.GrabacionBD(StringResources.Texto(21988) & Replace(CStr(TotalVtaEquiv), StringResources.Texto(21792), StringResources.Texto(4528)))
        ' Act keeps the GrabacionBD result for the ticket count; the other calls discard theirs.
        Act = ConexionBD_2.GrabacionBD(StringResources.Texto(22053) & Replace(CStr(totalTickets_Num), StringResources.Texto(21792), StringResources.Texto(4528)))
        ConexionBD_2.GrabacionBD(StringResources.Texto(22118) & Replace(CStr(Devolue), StringResources.Texto(21792), StringResources.Texto(4528)))
        ConexionBD_2.GrabacionBD(StringResources.Texto(22183) & Replace(CStr(Cont), StringResources.Texto(21792), StringResources.Texto(4528)))

        ' Writes the listing header from NombreListado, espacio and both dates in short-date form.
        ConexionBD_2.GrabacionBD(StringResources.Texto(1970) & NombreListado & StringResources.Texto(2031) & espacio & StringResources.Texto(22248) & DateFrom.ToShortDateString & StringResources.Texto(22313) & DateTo.ToShortDateString & StringResources.Texto(7637))

        ' The series is recorded only when CBEMPRESA is set, even if _seriesFilter is empty.
        If CBEMPRESA = True Then
            Act = ConexionBD_2.GrabacionBD(StringResources.Texto(2282) & _seriesFilter & StringResources.Texto(1098))
        End If

        Act = ConexionBD_2.GrabacionBD(StringResources.Texto(22378))

        ' Reset removes both rows and columns, so the next Fill defines the schema from the new
        ' source instead of mixing it into the first table's layout.
        tablaTemp.Reset()

        ' A new adapter and command builder point the second insert at a different target query.
        cmdTemp = New OleDb.OleDbDataAdapter(StringResources.Texto(22429), CadenaConexion_2)
        cmdTemp_Builder = New OleDb.OleDbCommandBuilder(cmdTemp)
        cmdTemp.InsertCommand = cmdTemp_Builder.GetInsertCommand(True)
        Act = cmdTemp.Fill(tablaTemp)

        ' Unlike most sections above, the series clause here depends only on _seriesFilter, not on
        ' CBEMPRESA.
        sqltemporal = StringResources.Texto(22480) & Format(DateFrom, _dateFormat) & StringResources.Texto(1021) & Format(DateTo, _dateFormat) & StringResources.Texto(7637)
        sqltemporal = sqltemporal & IIf(_cashRegisterId > -1, StringResources.Texto(22928) & CStr(_cashRegisterId) & StringResources.Texto(1098), "")

        If _seriesFilter <> "" Then
            sqltemporal = sqltemporal & StringResources.Texto(22991) & _seriesFilter & StringResources.Texto(1098)
        End If

        dtrTemp = _database.ConsultaBD_DataTableReader(sqltemporal)

        Do While dtrTemp.Read() = True

            newrowTemp = tablaTemp.NewRow

            ' Four columns are copied, and every other column keeps its default.
            newrowTemp.Item(StringResources.Texto(1944)) = dtrTemp.Item(StringResources.Texto(1726))
            newrowTemp.Item(StringResources.Texto(1957)) = dtrTemp.Item(StringResources.Texto(23030))
            newrowTemp.Item(StringResources.Texto(1754)) = dtrTemp.Item(StringResources.Texto(23039))
            newrowTemp.Item(StringResources.Texto(5802)) = dtrTemp.Item(StringResources.Texto(23052))
            tablaTemp.Rows.Add(newrowTemp)
        Loop
        ' Inserts the rows of the second table only; the first table's rows were already written
        ' at the earlier Update.
        Act = cmdTemp.Update(tablaTemp)

        ' The same codes as the earlier CodigoVentaCOB test, plus one more substring. When it
        ' matches, three queries follow whose records are written straight through GrabacionBD,
        ' with no DataTable.
        If CodigoVentaCOB = StringResources.Texto(8189) Or CodigoVentaCOB = StringResources.Texto(8196) Or CodigoVentaCOB.Contains(StringResources.Texto(8217)) Or CodigoVentaCOB.Contains(StringResources.Texto(8242)) Or CodigoVentaCOB.Contains(StringResources.Texto(8261)) Or CodigoVentaCOB.Contains(StringResources.Texto(8282)) Or CodigoVentaCOB.Contains(StringResources.Texto(23075)) Or CodigoVentaCOB.Contains(StringResources.Texto(8301)) Then
            ' The closing clause Texto(24194) follows the date range; no series or register filter
            ' is applied in these three queries.
            sqltemporal = StringResources.Texto(23092) & Format(DateFrom, _dateFormat) & StringResources.Texto(1021) & Format(DateTo, _dateFormat) & StringResources.Texto(24194)
            dtrTemp = _database.ConsultaBD_DataTableReader(sqltemporal)

            Do While dtrTemp.Read() = True

                ' Starts empty. Column 24348 is used only when it is present and 24389 is above
                ' -1, and a present 24447 then replaces it. For example, with 24389 at -1 and
                ' 24447 present, only the 24447 value is used.
                Dim vencimiento As String = ""
                If Not IsDBNull(dtrTemp.Item(StringResources.Texto(24348))) Then
                    If dtrTemp.Item(StringResources.Texto(24389)) > -1 Then
                        vencimiento = StringResources.Texto(24430) & dtrTemp.Item(StringResources.Texto(24348))
                    End If
                End If

                If Not IsDBNull(dtrTemp.Item(StringResources.Texto(24447))) Then
                    vencimiento = StringResources.Texto(24430) & dtrTemp.Item(StringResources.Texto(24447))
                End If

                ' The ticket number joins two columns with a separator. When the result trims to
                ' empty, a resource default is used instead.
                Dim NumeroTicket As String = dtrTemp.Item(StringResources.Texto(4282)) & StringResources.Texto(4295) & dtrTemp.Item(StringResources.Texto(4298))
                If Trim(NumeroTicket) = "" Then NumeroTicket = StringResources.Texto(24486)
                ' One statement per record, built from record columns with resource separators.
                ' Its second-to-last fragment, Texto(24866), is the only part that differs from
                ' the next loop's statement.
                ConexionBD_2.GrabacionBD(StringResources.Texto(24519) & dtrTemp.Item(StringResources.Texto(24761)) & StringResources.Texto(24772) & dtrTemp.Item(StringResources.Texto(24779)) & StringResources.Texto(24796) & NumeroTicket & StringResources.Texto(24803) & dtrTemp.Item(StringResources.Texto(17291)) & StringResources.Texto(24840) & dtrTemp.Item(StringResources.Texto(15390)) & StringResources.Texto(24840) & dtrTemp.Item(StringResources.Texto(24847)) & StringResources.Texto(24840) & vencimiento & StringResources.Texto(24840) & StringResources.Texto(24866) & StringResources.Texto(24883))

            Loop

            ' The same handling as the loop above, over the Texto(24888) query, with Texto(26164)
            ' as the distinguishing fragment.
            sqltemporal = StringResources.Texto(24888) & Format(DateFrom, _dateFormat) & StringResources.Texto(1021) & Format(DateTo, _dateFormat) & StringResources.Texto(26010)
            dtrTemp = _database.ConsultaBD_DataTableReader(sqltemporal)

            Do While dtrTemp.Read() = True

                Dim vencimiento As String = ""
                If Not IsDBNull(dtrTemp.Item(StringResources.Texto(24348))) Then
                    If dtrTemp.Item(StringResources.Texto(24389)) > -1 Then
                        vencimiento = StringResources.Texto(24430) & dtrTemp.Item(StringResources.Texto(24348))
                    End If
                End If
                If Not IsDBNull(dtrTemp.Item(StringResources.Texto(24447))) Then
                    vencimiento = StringResources.Texto(24430) & dtrTemp.Item(StringResources.Texto(24447))
                End If


                Dim NumeroTicket As String = dtrTemp.Item(StringResources.Texto(4282)) & StringResources.Texto(4295) & dtrTemp.Item(StringResources.Texto(4298))
                If Trim(NumeroTicket) = "" Then NumeroTicket = StringResources.Texto(24486)
                ConexionBD_2.GrabacionBD(StringResources.Texto(24519) & dtrTemp.Item(StringResources.Texto(24761)) & StringResources.Texto(24772) & dtrTemp.Item(StringResources.Texto(24779)) & StringResources.Texto(24796) & NumeroTicket & StringResources.Texto(24803) & dtrTemp.Item(StringResources.Texto(17291)) & StringResources.Texto(24840) & dtrTemp.Item(StringResources.Texto(15390)) & StringResources.Texto(24840) & dtrTemp.Item(StringResources.Texto(24847)) & StringResources.Texto(24840) & vencimiento & StringResources.Texto(24840) & StringResources.Texto(26164) & StringResources.Texto(24883))

            Loop
            ' The third query builds its expiry text only from 24348, with no 24389 check and no
            ' 24447 override.
            sqltemporal = StringResources.Texto(26179) & Format(DateFrom, _dateFormat) & StringResources.Texto(1021) & Format(DateTo, _dateFormat) & StringResources.Texto(7637)

            dtrTemp = _database.ConsultaBD_DataTableReader(sqltemporal)


            Do While dtrTemp.Read() = True
                Dim vencimiento As String = ""
                If Not IsDBNull(dtrTemp.Item(StringResources.Texto(24348))) Then
                    vencimiento = StringResources.Texto(24430) & dtrTemp.Item(StringResources.Texto(24348))
                End If

                Dim NumeroTicket As String = dtrTemp.Item(StringResources.Texto(4282)) & StringResources.Texto(4295) & dtrTemp.Item(StringResources.Texto(4298))
                If Trim(NumeroTicket) = "" Then NumeroTicket = StringResources.Texto(24486)
                ' Uses a different statement text, and column 18604 appears twice in it. The
                ' call's result is kept in LINEATXT.
                Dim LINEATXT As Integer = ConexionBD_2.GrabacionBD(StringResources.Texto(27139) & dtrTemp.Item(StringResources.Texto(24761)) & StringResources.Texto(27359) & dtrTemp.Item(StringResources.Texto(18604)) & StringResources.Texto(27359) & NumeroTicket & StringResources.Texto(27368) & dtrTemp.Item(StringResources.Texto(18604)) & StringResources.Texto(24840) & dtrTemp.Item(StringResources.Texto(15390)) & StringResources.Texto(24840) & dtrTemp.Item(StringResources.Texto(27411)) & StringResources.Texto(24840) & vencimiento & StringResources.Texto(24883))
            Loop

        End If


    End Sub
End Class
