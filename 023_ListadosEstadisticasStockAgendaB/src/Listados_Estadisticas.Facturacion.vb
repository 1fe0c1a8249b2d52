' Fills report tables for the statistics listings from OLE DB queries, and shows a wait window
' while a report loads. ExportBillingRows, ExportBillingTotals and BuildMonthlyStatistics share
' one pattern: run a preparatory GrabacionBD write, open a data adapter on a target table with a
' generated insert command, and Fill it to get the schema. They then add new rows built from
' reader queries or computed values, call Update to insert them, and make further GrabacionBD
' calls. The queries embed either _startDate and _endDate formatted with _dateFormat, or the year
' and month fields, as literal text. BuildMonthlyStatistics uses GetMonthName for its period
' labels. RunWithProgress polls _hiloCarga until that thread ends before it closes whatever it
' opened.
Imports System.Data.OleDb
Imports System.Threading
Imports Utilidades
Imports Helpers

Partial Public Class Listados_Estadisticas
    ''' <summary>
    ''' _location, _parentSize, _colorEspera and _progressResizer are passed unchanged to the
    ''' frmEspera wait window that RunWithProgress creates.
    ''' </summary>
    Dim _location As Point
    Dim _parentSize As Size
    Dim _colorEspera As Colorear
    Dim _progressResizer As Redimensionar

    ''' <summary>
    ''' RunWithProgress polls this thread; when it is set, that method does not return until the
    ''' thread has ended.
    ''' </summary>
    Dim _hiloCarga As Thread

    ''' <summary>
    ''' In BuildMonthlyStatistics these four integers act as year and month values, as their use in
    ''' New Date and Date.DaysInMonth shows: _decimalesPrecio and _decimalesImporte give the first
    ''' period's year and month, and _decimalesCantidad and _decimalesPorcentaje give the second
    ''' period's.
    ''' </summary>
    Dim _decimalesPrecio As Integer
    Dim _decimalesCantidad As Integer
    Dim _decimalesImporte As Integer
    Dim _decimalesPorcentaje As Integer
    ''' <summary>
    ''' _caption is embedded in the last GrabacionBD statement of BuildMonthlyStatistics.
    ''' </summary>
    Dim _caption As String

    ''' <summary>
    ''' Copies rows for the _startDate to _endDate range into the target table. It reads them
    ''' through QueryDatabase and inserts them via the adapter's generated command.
    ''' </summary>
    Private Sub ExportBillingRows()
        ' This statement runs before the adapter fills, so Fill sees the table after this
        ' statement has taken effect.
        Dim refContable As Integer = WriteDatabase.GrabacionBD(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(30566))

        Dim da As OleDbDataAdapter
        Dim cmdb As OleDbCommandBuilder
        Dim rdr As DataTableReader
        Dim sql As String
        Dim dt As New DataTable

        'Usamos un dataadapter para crear el comando de inserción:
        da = New OleDbDataAdapter(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(30611), _oleDbConnection)
        ' GetInsertCommand(True) names parameters after the source columns. Only insert rows reach
        ' Update, because every row this method changes is a newly added one.
        cmdb = New OleDbCommandBuilder(da)
        da.InsertCommand = cmdb.GetInsertCommand(True)
        ' Fill is what gives dt its columns; without it, the column names used on the new rows
        ' would not exist and the indexer would throw. Rows loaded here stay Unchanged, so Update
        ' does not send them again.
        Dim filas As Integer = da.Fill(dt)

        sql = ""
        Dim fila As DataRow
        Dim fila2 As DataRow

        ' The dates are concatenated into the SQL as text, so _dateFormat must produce a date
        ' literal the database accepts.
        sql = Strings2.cb12915521fa73a8e06a79dd9cbd913ee(92742) & Format(_startDate, _dateFormat) & Strings2.cb12915521fa73a8e06a79dd9cbd913ee(31466) & Format(_endDate, _dateFormat) & Strings2.cb12915521fa73a8e06a79dd9cbd913ee(94124)
        rdr = QueryDatabase.ConsultaBD_DataTableReader(sql)
        Do While rdr.Read
            fila = dt.NewRow
            fila(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(32331)) = rdr(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(45064))
            fila(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(35984)) = rdr(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(94197))
            fila(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(51554)) = rdr(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(94216))
            fila(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(44917)) = rdr(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(94237))
            ' This column is stored as text produced by Format, not as the raw reader value.
            fila(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(38358)) = Format(rdr(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(94256)), Strings2.cb12915521fa73a8e06a79dd9cbd913ee(32808))
            fila(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(51580)) = rdr(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(94277))
            fila(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(38554)) = rdr(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(38615))
            fila(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(38524)) = rdr(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(94318))
            dt.Rows.Add(fila)
        Loop

        sql = Strings2.cb12915521fa73a8e06a79dd9cbd913ee(92742) & Format(_startDate, _dateFormat) & Strings2.cb12915521fa73a8e06a79dd9cbd913ee(31466) & Format(_endDate, _dateFormat) & Strings2.cb12915521fa73a8e06a79dd9cbd913ee(94124)
        rdr = QueryDatabase.ConsultaBD_DataTableReader(sql)
        Do While rdr.Read
            fila2 = dt.NewRow
            fila2(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(32331)) = rdr(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(45064))
            fila2(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(35984)) = rdr(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(94197))
            fila2(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(51554)) = rdr(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(94216))
            fila2(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(44917)) = rdr(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(94237))
            fila2(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(38358)) = Format(rdr(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(94256)), Strings2.cb12915521fa73a8e06a79dd9cbd913ee(32808))
            fila2(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(51580)) = rdr(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(94277))
            fila2(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(38554)) = rdr(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(38615))
            fila2(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(38524)) = rdr(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(94318))
            dt.Rows.Add(fila2)
        Loop

        ' Sends each row in the Added state through the insert command; the return value is the
        ' number of rows affected.
        Dim update As Integer = da.Update(dt)

        ' ReportTitle and espacio are concatenated into this statement as plain text.
        Dim grabadoDiario As Integer = WriteDatabase.GrabacionBD(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(67792) & ReportTitle & Strings2.cb12915521fa73a8e06a79dd9cbd913ee(67851) & espacio & Strings2.cb12915521fa73a8e06a79dd9cbd913ee(31543))

        Dim grabadoLog As Integer = WriteDatabase.GrabacionBD(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(81151) & _startDate.ToShortDateString & Strings2.cb12915521fa73a8e06a79dd9cbd913ee(40004) & _endDate.ToShortDateString & Strings2.cb12915521fa73a8e06a79dd9cbd913ee(40069))
    End Sub

    ''' <summary>
    ''' Same insert pattern, but with one row per result of a query filtered by the date range and
    ''' by FacturacionSuperior.
    ''' </summary>
    Friend Sub ExportBillingTotals()
        Dim refContable As Integer = WriteDatabase.GrabacionBD(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(30566))

        Dim da As OleDbDataAdapter
        Dim cmdb As OleDbCommandBuilder
        Dim rdr As DataTableReader
        Dim sql, filtro As String
        Dim dt As New DataTable

        'Usamos un dataadapter para crear el comando de inserción:
        da = New OleDbDataAdapter(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(30611), _oleDbConnection)
        cmdb = New OleDbCommandBuilder(da)
        da.InsertCommand = cmdb.GetInsertCommand(True)
        da.Fill(dt)

        Dim fila As DataRow

        ' One substring in FacturacionSuperior's text form is replaced by another before it is
        ' embedded. The same replacement is applied when the value is written after the update.
        filtro = Strings2.cb12915521fa73a8e06a79dd9cbd913ee(94478) & Format(_startDate, _dateFormat) & Strings2.cb12915521fa73a8e06a79dd9cbd913ee(94740) & Format(_endDate, _dateFormat) & Strings2.cb12915521fa73a8e06a79dd9cbd913ee(94755) & FacturacionSuperior.ToString.Replace(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(33744), Strings2.cb12915521fa73a8e06a79dd9cbd913ee(36152))
        sql = Strings2.cb12915521fa73a8e06a79dd9cbd913ee(94838) & filtro & Strings2.cb12915521fa73a8e06a79dd9cbd913ee(95030)

        rdr = QueryDatabase.ConsultaBD_DataTableReader(sql)
        Do While rdr.Read
            fila = dt.NewRow
            ' IIf evaluates both branches, so the field is read twice. A DBNull value is stored as
            ' an empty string instead of as null.
            fila(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(666)) = IIf(IsDBNull(rdr(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(95135))), "", rdr(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(95135)))
            ' This column joins two reader fields with a fixed separator string between them.
            fila(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(679)) = rdr(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(35906)) & Strings2.cb12915521fa73a8e06a79dd9cbd913ee(35919) & rdr(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(95142))
            fila(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(1005)) = rdr(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(95161))
            fila(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(948)) = rdr(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(95174))
            dt.Rows.Add(fila)
        Loop
        rdr.Close()

        Dim update As Integer = da.Update(dt)

        Dim grabadoDiario As Integer = WriteDatabase.GrabacionBD(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(67792) & ReportTitle & Strings2.cb12915521fa73a8e06a79dd9cbd913ee(67851) & espacio & Strings2.cb12915521fa73a8e06a79dd9cbd913ee(31543))

        ' Uses the same substitution on FacturacionSuperior as the filter, so the recorded value
        ' matches the one the query used.
        Dim grabadoTotal As Integer = WriteDatabase.GrabacionBD(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(95193) & FacturacionSuperior.ToString.Replace(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(33744), Strings2.cb12915521fa73a8e06a79dd9cbd913ee(36152)) & "")

        Dim grabadoLog As Integer = WriteDatabase.GrabacionBD(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(81151) & _startDate.ToShortDateString & Strings2.cb12915521fa73a8e06a79dd9cbd913ee(40004) & _endDate.ToShortDateString & Strings2.cb12915521fa73a8e06a79dd9cbd913ee(40069))
    End Sub

    ''' <summary>
    ''' Builds a day-by-day comparison of two months and inserts it through the adapter. Each row
    ''' holds one day's totals, counts and averages for each period, plus their differences.
    ''' </summary>
    Private Sub BuildMonthlyStatistics()
        Dim da As OleDbDataAdapter
        Dim cmdb As OleDbCommandBuilder
        Dim fechaDesde As Date
        Dim diasMes As Integer
        Dim fechaHasta As Date
        ' Rounding precision for every amount and average column. Math.Round rounds half to even
        ' by default, so 0.125 becomes 0.12.
        Dim decimales As Integer = 2
        Dim rdr As DataTableReader
        Dim sql As String = ""

        WriteDatabase.GrabacionBD(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(30566))

        Dim dt As New DataTable
        da = New OleDbDataAdapter(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(30611), _oleDbConnection)
        cmdb = New OleDbCommandBuilder(da)
        da.InsertCommand = cmdb.GetInsertCommand(True)
        Dim filas As Integer = da.Fill(dt)

        Dim cantidadesDesde, cantidadesHasta As Dictionary(Of Integer, Integer)
        ' Each period label is the text from GetMonthName, followed by a separator string and the
        ' year.
        Dim periodoDesde As String = GetMonthName(_decimalesImporte) & Strings2.cb12915521fa73a8e06a79dd9cbd913ee(95386) & CStr(_decimalesPrecio)
        Dim periodoHasta As String = GetMonthName(_decimalesPorcentaje) & Strings2.cb12915521fa73a8e06a79dd9cbd913ee(95386) & CStr(_decimalesCantidad)
        ' The row count comes from the second period's month, and Date.DaysInMonth throws if that
        ' month is outside 1 to 12. If the first month is longer (31 days against 30, for
        ' example), its day-31 data has no row to go into.
        diasMes = Date.DaysInMonth(_decimalesCantidad, _decimalesPorcentaje)

        Dim importesDesde, importesHasta As Dictionary(Of Integer, Double)
        Dim dia As Integer
        Dim fila As DataRow
        Dim claveDesde, claveHasta, diaFila As Integer
        Dim filaDia As DataRow
        Dim numDesde, numHasta As Integer
        Dim mediaDesde, mediaHasta, importeDesde, importeHasta As Double

        ' Each day row is pre-filled with labels and zeros, so days with no data still appear with
        ' zero values.
        For dia = 1 To diasMes
            fila = dt.NewRow
            ' The day number is stored as formatted text and read back with Integer.Parse in the
            ' merge loop, so this format must produce plain digits.
            fila(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(51580)) = dia.ToString(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(95393))
            fila(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(38524)) = periodoDesde
            fila(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(95398)) = periodoHasta
            fila(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(51567)) = Strings2.cb12915521fa73a8e06a79dd9cbd913ee(95411)
            fila(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(35984)) = 0
            fila(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(36028)) = 0
            fila(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(38647)) = 0
            fila(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(38554)) = 0
            fila(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(38488)) = 0
            fila(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(38596)) = 0
            fila(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(95434)) = 0
            fila(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(95453)) = 0
            fila(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(95472)) = 0
            dt.Rows.Add(fila)
        Next

        ' Per-day totals and counts for the first period, keyed by the integer day value from the
        ' reader.
        importesDesde = New Dictionary(Of Integer, Double)
        cantidadesDesde = New Dictionary(Of Integer, Integer)
        sql = Strings2.cb12915521fa73a8e06a79dd9cbd913ee(95491) & CStr(_decimalesPrecio) & Strings2.cb12915521fa73a8e06a79dd9cbd913ee(95951) & CStr(_decimalesImporte) & Strings2.cb12915521fa73a8e06a79dd9cbd913ee(96036)
        rdr = QueryDatabase.ConsultaBD_DataTableReader(sql)
        Do While rdr.Read
            ' Indexer assignment overwrites, so if a day appears twice the last reader row wins.
            ' DBNull amounts and counts are taken as 0.
            claveDesde = CInt(rdr(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(96143)))
            importesDesde(claveDesde) = If(IsDBNull(rdr(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(96156))), 0, CDbl(rdr(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(96156))))
            cantidadesDesde(claveDesde) = If(IsDBNull(rdr(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(96179))), 0, CInt(rdr(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(96179))))
        Loop
        rdr.Close()

        importesHasta = New Dictionary(Of Integer, Double)
        cantidadesHasta = New Dictionary(Of Integer, Integer)
        ' Same query text as for the first period, with the second period's year and month
        ' substituted.
        sql = Strings2.cb12915521fa73a8e06a79dd9cbd913ee(95491) & CStr(_decimalesCantidad) & Strings2.cb12915521fa73a8e06a79dd9cbd913ee(95951) & CStr(_decimalesPorcentaje) & Strings2.cb12915521fa73a8e06a79dd9cbd913ee(96036)
        rdr = QueryDatabase.ConsultaBD_DataTableReader(sql)
        Do While rdr.Read
            claveHasta = CInt(rdr(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(96143)))
            importesHasta(claveHasta) = If(IsDBNull(rdr(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(96156))), 0, CDbl(rdr(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(96156))))
            cantidadesHasta(claveHasta) = If(IsDBNull(rdr(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(96179))), 0, CInt(rdr(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(96179))))
        Loop
        rdr.Close()

        ' Merges both periods into the pre-built rows. For example, a first-period total of 150
        ' over 3 items averages 50, and a second-period 200 over 4 also averages 50, so the
        ' differences are 50, 1 and 0. A day absent from a dictionary counts as 0, and a zero
        ' count gives an average of 0 instead of NaN.
        For Each filaDia In dt.Rows
            diaFila = Integer.Parse(CStr(filaDia(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(51580))))
            importeDesde = If(importesDesde.ContainsKey(diaFila), importesDesde(diaFila), 0)
            numDesde = If(cantidadesDesde.ContainsKey(diaFila), cantidadesDesde(diaFila), 0)
            mediaDesde = If(numDesde > 0, importeDesde / numDesde, 0)
            importeHasta = If(importesHasta.ContainsKey(diaFila), importesHasta(diaFila), 0)
            numHasta = If(cantidadesHasta.ContainsKey(diaFila), cantidadesHasta(diaFila), 0)
            mediaHasta = If(numHasta > 0, importeHasta / numHasta, 0)
            filaDia(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(35984)) = Math.Round(importeDesde, decimales)
            filaDia(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(36028)) = numDesde
            filaDia(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(38647)) = Math.Round(mediaDesde, decimales)
            filaDia(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(38554)) = Math.Round(importeHasta, decimales)
            filaDia(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(38488)) = numHasta
            filaDia(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(38596)) = Math.Round(mediaHasta, decimales)
            ' Each difference is second period minus first, so a drop shows as a negative value.
            filaDia(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(95434)) = Math.Round(importeHasta - importeDesde, decimales)
            filaDia(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(95453)) = numHasta - numDesde
            filaDia(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(95472)) = Math.Round(mediaHasta - mediaDesde, decimales)
        Next

        ' Every row in dt was added after Fill, so each one is inserted.
        Dim update As Integer = da.Update(dt)

        ' fechaDesde is the first day of the first period's month, and fechaHasta the last day of
        ' the second period's month. ToShortDateString formats both with the current culture.
        fechaDesde = New Date(_decimalesPrecio, _decimalesImporte, 1)
        fechaHasta = New Date(_decimalesCantidad, _decimalesPorcentaje, Date.DaysInMonth(_decimalesCantidad, _decimalesPorcentaje))

        Dim grabadoDiario As Integer = WriteDatabase.GrabacionBD(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(32534) & ReportTitle & Strings2.cb12915521fa73a8e06a79dd9cbd913ee(96200) & fechaDesde.ToShortDateString & Strings2.cb12915521fa73a8e06a79dd9cbd913ee(96225) & fechaHasta.ToShortDateString & Strings2.cb12915521fa73a8e06a79dd9cbd913ee(96250) & fechaDesde.ToShortDateString & Strings2.cb12915521fa73a8e06a79dd9cbd913ee(96277) & fechaHasta.ToShortDateString & Strings2.cb12915521fa73a8e06a79dd9cbd913ee(31543))

        WriteDatabase.GrabacionBD(Strings2.cb12915521fa73a8e06a79dd9cbd913ee(96304) & _caption & Strings2.cb12915521fa73a8e06a79dd9cbd913ee(96365))
    End Sub

    ''' <summary>
    ''' Formats day 1 of the given month in the fixed year 2000 with a fixed format string, so only
    ''' mes affects the result. A mes outside 1 to 12 makes the Date constructor throw.
    ''' </summary>
    Friend Function GetMonthName(mes As Integer) As String
        Dim fecha As Date
        Dim nombre As String = ""
        fecha = New Date(2000, mes, 1)
        nombre = Format(fecha, Strings2.cb12915521fa73a8e06a79dd9cbd913ee(96448))
        Return nombre
    End Function

    ''' <summary>
    ''' Shows a wait window only when CreateReportInstance returns Nothing. It then blocks until
    ''' _hiloCarga ends and closes whichever of the two was opened.
    ''' </summary>
    Private Sub RunWithProgress(titulo As String, opcion As String)
        Dim ventanaEspera As frmEspera
        Dim informe As Object = CreateReportInstance(titulo, opcion)
        ventanaEspera = Nothing
        If informe Is Nothing Then
            'Visualizamos ventana espera
            ventanaEspera = New frmEspera(ReportConnection, _location, _parentSize, _colorEspera, _progressResizer, CodeFilter, IncludeDetails)
            ventanaEspera.Show()
        End If
        If _hiloCarga IsNot Nothing Then
            ' This loop keeps the UI thread pumping messages through Application.DoEvents while
            ' the loader runs, so the windows stay responsive. If the thread has already ended, it
            ' exits at once.
            Do While _hiloCarga.IsAlive
                Application.DoEvents()
            Loop
        End If
        ' At most one of informe and ventanaEspera is set here, because the window is created only
        ' when informe is Nothing.
        If informe IsNot Nothing Then
            CloseReportInstance(informe)
        ElseIf ventanaEspera IsNot Nothing Then
            ventanaEspera.CerrarVentana()
        End If
        'Se liberan recursos
        Application.DoEvents()
    End Sub

End Class
