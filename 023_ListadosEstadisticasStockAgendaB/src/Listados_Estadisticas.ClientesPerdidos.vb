' Rebuilds the lost-clients data. When the computation is enabled and the start date is within
' MaxDate, it first delegates to the other module's report builder. It then reads sales lines,
' keeps those with no date or a date before _startDate, and inserts one row for each, or one row
' per result of a sub-query. A final write records the title and the start date.
Imports Utilidades
Imports Listados_Caja_Ventas_Tpv
Imports Helpers

Partial Public Class Listados_Estadisticas

    Dim _oleDbConnection As OleDb.OleDbConnection
    Dim QueryDatabase As ConexionBD
    Dim WriteDatabase As ConexionBD
    Dim ExtraFilter As String
    Dim IncludeDetails As Boolean
    Dim ReportConnection As OleDb.OleDbConnection
    Dim CodeFilter As String
    Dim SearchFilter As String
    Dim _startDate As Date
    Dim _endDate As Date
    Dim IncludeAll As Boolean
    Dim MaxDate As Date


    Private Sub RebuildLostClientsData()
        Dim lineas As Integer

        ' This write runs before anything else. The returned count is later overwritten.
        lineas = WriteDatabase.GrabacionBD(Strings2.GetString(30566))
        If ComputeLostClients Then
            If _startDate <= MaxDate Then
                ' The trailing -1 and the shared connections and filters are passed to the other
                ' module's builder.
                Dim le As New Listados_Caja_Ventas_Tpv.Listados_Estadisticas(ReportConnection, _oleDbConnection, CodeFilter, Me.ExtraFilter, IncludeDetails, _startDate, _endDate, IncludeAll, SearchFilter, -1)
                ' The lost-clients list is built only when the delegated object reports continuar.
                If le.continuar Then
                    le.CrearListadoClientesPerdidos()
                End If
            End If
        End If


        'Actualizaciones e Inserciones
        Dim dt_paquetes_pedidos As DataTable

        dt_paquetes_pedidos = New DataTable
        Dim da5 As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(Strings2.GetString(30611), _oleDbConnection)
        Dim cb5 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(da5)
        da5.InsertCommand = cb5.GetInsertCommand(True)
        ' Fill gives the table its schema, and Update then inserts only the rows added here.
        da5.Fill(dt_paquetes_pedidos)

        Dim consulta_lineas_ventas As String

        consulta_lineas_ventas = Strings2.GetString(44073)

        If SearchFilter <> "" Then
            ' The filter is inserted twice, with its quotes doubled.
            consulta_lineas_ventas = consulta_lineas_ventas & Strings2.GetString(44605) & SearchFilter.Replace("'", "''") &
                                     Strings2.GetString(44682) & SearchFilter.Replace("'", "''") & Strings2.GetString(31543)
        End If

        consulta_lineas_ventas = consulta_lineas_ventas & Strings2.GetString(44745)
        Dim dr5 As DataTableReader = QueryDatabase.ConsultaBD_DataTableReader(consulta_lineas_ventas)

        Do While dr5.Read
            ' OrElse keeps DBNull out of the comparison. Rows dated on or after _startDate add
            ' nothing.
            If IsDBNull(dr5(Strings2.GetString(32303))) OrElse dr5(Strings2.GetString(32303)) < _startDate Then
                ' With no value here, a single row is added with an empty text field and 0.
                If IsDBNull(dr5(Strings2.GetString(44879))) Then
                    Dim newrow2 As DataRow = dt_paquetes_pedidos.NewRow
                    ' The key joins two columns around a separator.
                    newrow2(Strings2.GetString(32331)) = dr5(Strings2.GetString(35906)) & Strings2.GetString(35919) & dr5(Strings2.GetString(35922))
                    newrow2(Strings2.GetString(1361)) = dr5(Strings2.GetString(44892))
                    newrow2(Strings2.GetString(44917)) = ""
                    newrow2(Strings2.GetString(38415)) = 0
                    dt_paquetes_pedidos.Rows.Add(newrow2)
                Else

                    ' The sub-query is keyed by the raw value of 45064, concatenated without
                    ' quotes.
                    consulta_lineas_ventas = Strings2.GetString(44930) & dr5(Strings2.GetString(45064))
                    If SearchFilter <> "" Then
                        consulta_lineas_ventas = consulta_lineas_ventas & Strings2.GetString(45077) & SearchFilter.Replace("'", "''") & Strings2.GetString(31543)
                    End If
                    consulta_lineas_ventas = consulta_lineas_ventas & Strings2.GetString(45148)
                    Dim dr4 As DataTableReader = QueryDatabase.ConsultaBD_DataTableReader(consulta_lineas_ventas)

                    ' Each sub-query row adds one row that shares the outer row's key and date.
                    Do While dr4.Read
                        Dim newrow2 As DataRow = dt_paquetes_pedidos.NewRow
                        newrow2(Strings2.GetString(32331)) = dr5(Strings2.GetString(35906)) & Strings2.GetString(35919) & dr5(Strings2.GetString(35922))
                        newrow2(Strings2.GetString(1361)) = dr5(Strings2.GetString(32303))
                        newrow2(Strings2.GetString(44917)) = dr4(Strings2.GetString(38459))
                        newrow2(Strings2.GetString(38415)) = dr5(Strings2.GetString(45064))
                        dt_paquetes_pedidos.Rows.Add(newrow2)

                    Loop
                End If
            End If

        Loop

        ' All collected rows are inserted in one Update.
        lineas = da5.Update(dt_paquetes_pedidos)
        WriteDatabase.GrabacionBD(Strings2.GetString(32534) & Me.ReportTitle & Strings2.GetString(32595) & Me.espacio & Strings2.GetString(45197) & Me._startDate.ToShortDateString & Strings2.GetString(45331))
    End Sub

End Class
