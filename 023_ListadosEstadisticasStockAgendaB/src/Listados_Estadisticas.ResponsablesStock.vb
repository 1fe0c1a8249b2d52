' Fills the Listado_Responsables_Stock table with rows read from GastosIngresos for the _startDate
' to _endDate range. It may first run the TPV sales listing, then fills a DataTable to get the
' table's schema. Three reader queries follow, for Grupo 0, Grupo 1 and Traslados rows, and each
' result row is copied into a new table row. One adapter Update inserts all new rows, and further
' statements are then written through WriteDatabase.GrabacionBD. When ExtraFilter holds the
' 'INTERNET' or 'TAQUILLA_WEB' marker, the queries drop their cash and group conditions, and a
' currency lookup can change each row's concept, amount and group.
Imports Utilidades
Imports Helpers

Partial Public Class Listados_Estadisticas

    ''' <summary>
    ''' The three query loops share dtDatos, dr and dtrLista and only add rows in memory. An
    ''' exception before the Update at the end leaves none of this run's rows saved, although the
    ''' opening GrabacionBD call has already run.
    ''' </summary>
    Private Sub GenerateStatisticsReport2()
        Dim auditoria_acciones As Integer
        auditoria_acciones = WriteDatabase.GrabacionBD("Listado_Responsables_Stock: Creando listado")
        If ComputeLostClients = True Then ' Comprobamos si hay algun tpv para sacar las ventas de la caja, si no las sacamos, no.
            If _startDate <= MaxDate Then
                ' The TPV listing gets the same filters and dates plus the selected id converted
                ' with CInt. It builds its listing only when ComputeLostClients is set, _startDate
                ' is not after MaxDate and its constructor left continuar True.
                Dim ev_tpv As New Listados_Caja_Ventas_Tpv.Listados_Estadisticas _
                (ReportConnection, _oleDbConnection, CodeFilter, ExtraFilter, IncludeDetails, _startDate,
                 _endDate, IncludeAll, SearchFilter, CInt(_idArticuloDesde))
                If ev_tpv.continuar = True Then
                    ev_tpv.CrearListadoBeneficios()
                End If
            End If
        End If
        Dim dtDatos As New DataTable
        ' Fill loads the existing rows and, with them, the schema that NewRow needs. The insert
        ' command must be set before Update, and GetInsertCommand(True) names its parameters after
        ' the columns. Filled rows are left unchanged, so Update inserts only the rows added
        ' below.
        Dim da = New OleDb.OleDbDataAdapter("SELECT * FROM Listado_Responsables_Stock", _oleDbConnection)
        Dim cb = New OleDb.OleDbCommandBuilder(da)
        da.InsertCommand = cb.GetInsertCommand(True)
        Dim filas As Integer = da.Fill(dtDatos)

        Dim consulta As String = ""
        ' Both dates are written as # literals with _dateFormat, and both ends are inclusive. This
        ' default query keeps only non-card rows that go to the till and belong to group 0.
        consulta = "SELECT IngresosEnEfectivo, Nombre_Y_Fecha, ID as IDDesglose, Responsable, GastosIngresos.Cantidad, IdUsuaria, UsuariaDesglose" _
                                                & " FROM GastosIngresos" _
                                                & " WHERE (PagadoConTarjeta=False) AND Ingresar_En_Caja AND (Grupo = 0) AND (fecha >= #" & Format(_startDate, _dateFormat) & "# AND fecha <= #" & Format(_endDate, _dateFormat) & "#)"
        ' Either marker replaces the whole query with one that has neither the Ingresar_En_Caja
        ' nor the Grupo condition, so every non-card row in the range is read. The same marker
        ' test picks the currency handling inside the loop.
        If ExtraFilter.Contains("'INTERNET'") Or ExtraFilter.Contains("'TAQUILLA_WEB'") Then
            consulta = "SELECT IngresosEnEfectivo, Nombre_Y_Fecha , ID as IDDesglose, Responsable, GastosIngresos.Cantidad, IdUsuaria, UsuariaDesglose" _
                                                & " FROM GastosIngresos" _
                                                & " WHERE (PagadoConTarjeta=False) AND (fecha >= #" & Format(_startDate, _dateFormat) & "# AND fecha <= #" & Format(_endDate, _dateFormat) & "#)"
        End If

        ' A value of -1 means no cashier is selected. The id is matched against both IdUsuaria and
        ' UsuariaDesglose, so a row appears when either column holds it. For example, with 5
        ' selected, a row with IdUsuaria 3 and UsuariaDesglose 5 is included.
        If _idArticuloDesde > -1 Then ' si esta seleccionada una cajera concreta 
            consulta = consulta & " AND (IdUsuaria = " & _idArticuloDesde & " OR UsuariaDesglose = " & _idArticuloDesde & ")"
        End If

        If SearchFilter <> "" Then
            ' Every copy of the search text has its single quotes doubled before it is embedded
            ' between the fragments.
            consulta = consulta & Strings2.Texto(41052) & Replace(SearchFilter, "'", "''") & Strings2.Texto(46865) & Replace(SearchFilter, "'", "''") & Strings2.Texto(62131) & Replace(SearchFilter, "'", "''") & Strings2.Texto(71325) & Replace(SearchFilter, "'", "''") & ")"
        End If

        Dim dtrLista As DataTableReader
        dtrLista = QueryDatabase.ConsultaBD_DataTableReader(consulta)

        Dim dr As DataRow
        While dtrLista.Read
            dr = dtDatos.NewRow
            dr("Responsable") = dtrLista("responsable")

            ' Responsable is replaced by uc only when uc is neither DBNull nor empty text.
            If Not IsDBNull(dtrLista("uc")) Then
                If dtrLista("uc").ToString.Length > 0 Then
                    dr("Responsable") = dtrLista("uc")
                End If
            End If

            dr("Concepto") = dtrLista("IngresosEnEfectivo")
            ' CLng on IdUsuaria throws for DBNull, so every row reached here needs a user id.
            ' UsuariaDesglose goes through ToString, which turns DBNull into an empty string.
            dr("Servicio_Cliente") = ConcatenarDescripciones(CLng(dtrLista("IdUsuaria")), dtrLista("UsuariaDesglose").ToString)
            dr("fechaCreacion") = dtrLista("Nombre_Y_Fecha")
            ' CantidadCorregida keeps the raw Cantidad. Cantidad below takes the first lookup
            ' column when it is present, otherwise the second one, and 0 when the second is DBNull
            ' too.
            dr("CantidadCorregida") = dtrLista("Cantidad")
            If Not IsDBNull(dtrLista(Strings2.Texto(62358))) Then
                dr("Cantidad") = IIf(IsDBNull(dtrLista(Strings2.Texto(62358))), 0, dtrLista(Strings2.Texto(62358)))
            Else
                dr("Cantidad") = IIf(IsDBNull(dtrLista(Strings2.Texto(62369))), 0, dtrLista(Strings2.Texto(62369)))
            End If
            dr(Strings2.Texto(38554)) = dtrLista(Strings2.Texto(62392))
            ' Both grouping columns start as the user id. In marker mode, NombreGrupo later gets
            ' the lookup column appended, so one user's rows split by that value; for example, id
            ' 7 with value X gives 7X.
            dr("OrdenGrupos") = dtrLista("IdUsuaria")
            dr("NombreGrupo") = dtrLista("IdUsuaria")

            If ExtraFilter.Contains("'INTERNET'") Or ExtraFilter.Contains("'TAQUILLA_WEB'") Then
                Dim CantidadGasto As Double = 0
                Dim simbolodivisa As String = ""

                ' A DBNull lookup column is passed here as an empty string. The returned symbol is
                ' appended to the concept. CantidadGasto starts at 0 for each row and replaces
                ' Cantidad only when the lookup column is non-null, non-empty and differs from the
                ' fixed lookup value.
                simbolodivisa = ConnectionCheck.MostrarSimboloDivisasVenta(QueryDatabase, CLng(dtrLista("IdUsuaria")), dtrLista(Strings2.Texto(51707)).ToString, CantidadGasto)
                dr("Concepto") = dtrLista("IngresosEnEfectivo") & Strings2.Texto(35919) & simbolodivisa
                If Not IsDBNull(dtrLista(Strings2.Texto(51707))) Then
                    If dtrLista(Strings2.Texto(51707)).ToString.Length > 0 And dtrLista(Strings2.Texto(51707)) <> Strings2.Texto(51742) Then
                        dr("Cantidad") = CantidadGasto
                    End If
                End If
                dr("NombreGrupo") = dtrLista("IdUsuaria") & dtrLista(Strings2.Texto(51707))
            End If

            dtDatos.Rows.Add(dr)
        End While

        ' Same as the first query except for Grupo = 1, and its row handling repeats the first
        ' loop, so a change to one loop must be made in the other. In marker mode this WHERE
        ' clause is the same as the first query's marker form.
        consulta = "SELECT IngresosEnEfectivo, Nombre_Y_Fecha,ID as IDDesglose, Responsable, GastosIngresos.Cantidad, IdUsuaria, UsuariaDesglose" _
                                            & " FROM GastosIngresos" _
                                            & " WHERE (PagadoConTarjeta=False) AND Ingresar_En_Caja AND (Grupo = 1) AND (fecha >= #" & Format(_startDate, _dateFormat) & "# AND fecha <= #" & Format(_endDate, _dateFormat) & "#)"
        If ExtraFilter.Contains("'INTERNET'") Or ExtraFilter.Contains("'TAQUILLA_WEB'") Then
            consulta = "SELECT IngresosEnEfectivo, Nombre_Y_Fecha, ID as IDDesglose, Responsable, GastosIngresos.Cantidad, IdUsuaria, UsuariaDesglose" _
                                            & " FROM GastosIngresos" _
                                            & " WHERE (PagadoConTarjeta=False) AND (fecha >= #" & Format(_startDate, _dateFormat) & "# AND fecha <= #" & Format(_endDate, _dateFormat) & "#)"
        End If
        If _idArticuloDesde > -1 Then ' si esta seleccionada una cajera concreta 
            consulta = consulta & " AND (IdUsuaria = " & _idArticuloDesde & " OR UsuariaDesglose = " & _idArticuloDesde & ")"
        End If
        If SearchFilter <> "" Then
            consulta = consulta & Strings2.Texto(41676) & Replace(SearchFilter, "'", "''") & Strings2.Texto(65118) & Replace(SearchFilter, "'", "''") & Strings2.Texto(62131) & Replace(SearchFilter, "'", "''") & Strings2.Texto(71325) & Replace(SearchFilter, "'", "''") & ")"
        End If
        dtrLista = QueryDatabase.ConsultaBD_DataTableReader(consulta)

        While dtrLista.Read
            dr = dtDatos.NewRow
            dr("Responsable") = dtrLista("responsable")
            If Not IsDBNull(dtrLista("uc")) Then
                If dtrLista("uc").ToString.Length > 0 Then
                    dr("Responsable") = dtrLista("uc")
                End If
            End If
            dr("Concepto") = dtrLista("IngresosEnEfectivo")
            dr("Servicio_Cliente") = ConcatenarDescripciones(CLng(dtrLista("IdUsuaria")), dtrLista("UsuariaDesglose").ToString)
            dr("fechaCreacion") = dtrLista("Nombre_Y_Fecha")
            dr("CantidadCorregida") = dtrLista("Cantidad")
            If Not IsDBNull(dtrLista(Strings2.Texto(62358))) Then
                dr("Cantidad") = IIf(IsDBNull(dtrLista(Strings2.Texto(62358))), 0, dtrLista(Strings2.Texto(62358)))
            Else
                dr("Cantidad") = IIf(IsDBNull(dtrLista(Strings2.Texto(62369))), 0, dtrLista(Strings2.Texto(62369)))
            End If
            dr(Strings2.Texto(38554)) = dtrLista(Strings2.Texto(62392))
            dr("OrdenGrupos") = dtrLista("IdUsuaria")
            dr("NombreGrupo") = dtrLista("IdUsuaria")

            If ExtraFilter.Contains("'INTERNET'") Or ExtraFilter.Contains("'TAQUILLA_WEB'") Then
                Dim CantidadGasto As Double = 0
                Dim simbolodivisa As String = ""

                simbolodivisa = ConnectionCheck.MostrarSimboloDivisasVenta(QueryDatabase, CLng(dtrLista("IdUsuaria")), dtrLista(Strings2.Texto(51707)).ToString, CantidadGasto)
                dr("Concepto") = dtrLista("IngresosEnEfectivo") & Strings2.Texto(35919) & simbolodivisa
                If Not IsDBNull(dtrLista(Strings2.Texto(51707))) Then
                    If dtrLista(Strings2.Texto(51707)).ToString.Length > 0 And dtrLista(Strings2.Texto(51707)) <> Strings2.Texto(51742) Then
                        dr("Cantidad") = CantidadGasto
                    End If
                End If
                dr("NombreGrupo") = dtrLista("IdUsuaria") & dtrLista(Strings2.Texto(51707))
            End If

            dtDatos.Rows.Add(dr)
        End While

        ' The third query reads only Traslados rows, with no card condition, and adds Espacio to
        ' the column list. The marker form again drops only the Ingresar_En_Caja condition.
        consulta = "SELECT IngresosEnEfectivo, Nombre_Y_Fecha,ID as IDDesglose, Responsable, GastosIngresos.Cantidad, Espacio, IdUsuaria, UsuariaDesglose" _
                                            & " FROM GastosIngresos" _
                                            & " WHERE IngresosEnEfectivo='Traslados' AND Ingresar_En_Caja AND (fecha >= #" & Format(_startDate, _dateFormat) & "# AND fecha <= #" & Format(_endDate, _dateFormat) & "#)"
        If ExtraFilter.Contains("'INTERNET'") Or ExtraFilter.Contains("'TAQUILLA_WEB'") Then
            consulta = "SELECT IngresosEnEfectivo, Nombre_Y_Fecha,ID as IDDesglose, Responsable, GastosIngresos.Cantidad, Espacio, IdUsuaria, UsuariaDesglose" _
                                            & " FROM GastosIngresos" _
                                            & " WHERE IngresosEnEfectivo='Traslados' AND (fecha >= #" & Format(_startDate, _dateFormat) & "# AND fecha <= #" & Format(_endDate, _dateFormat) & "#)"
        End If
        If _idArticuloDesde > -1 Then ' si esta seleccionada una cajera concreta 
            consulta = consulta & " AND (IdUsuaria = " & _idArticuloDesde & " OR UsuariaDesglose = " & _idArticuloDesde & ")"
        End If
        If SearchFilter <> "" Then
            consulta = consulta & Strings2.Texto(42081) & Replace(SearchFilter, "'", "''") & Strings2.Texto(67723) & Replace(SearchFilter, "'", "''") & Strings2.Texto(62131) & Replace(SearchFilter, "'", "''") & Strings2.Texto(71325) & Replace(SearchFilter, "'", "''") & ")"
        End If

        dtrLista = QueryDatabase.ConsultaBD_DataTableReader(consulta)

        Dim r_concepto As String
        While dtrLista.Read()
            dr = dtDatos.NewRow
            ' A DBNull concept is treated as Traslados, and that choice decides the sign handling
            ' below.
            r_concepto = IIf(IsDBNull(dtrLista("IngresosEnEfectivo")), "Traslados", dtrLista("IngresosEnEfectivo"))

            dr("Responsable") = dtrLista("responsable")
            If Not IsDBNull(dtrLista("uc")) Then
                If dtrLista("uc").ToString.Length > 0 Then
                    dr("Responsable") = dtrLista("uc")
                End If
            End If

            dr("Concepto") = dtrLista("IngresosEnEfectivo")
            dr("Servicio_Cliente") = ConcatenarDescripciones(CLng(dtrLista("IdUsuaria")), dtrLista("UsuariaDesglose").ToString)
            dr("fechaCreacion") = dtrLista("Nombre_Y_Fecha")

            If r_concepto = "Traslados" Then
                dr(Strings2.Texto(38554)) = dtrLista(Strings2.Texto(62392))
                ' For Traslados, a negative value in the lookup column zeroes Cantidad and forces
                ' CantidadCorregida negative whatever its stored sign, so Cantidad 50 or -50 both
                ' give -50. Otherwise the amounts are copied as in the other loops.
                If dtrLista(Strings2.Texto(62392)) < 0 Then
                    dr("Cantidad") = 0
                    dr("CantidadCorregida") = Math.Abs(dtrLista("Cantidad")) * -1
                Else
                    If Not IsDBNull(dtrLista(Strings2.Texto(62358))) Then
                        dr("Cantidad") = IIf(IsDBNull(dtrLista(Strings2.Texto(62358))), 0, dtrLista(Strings2.Texto(62358)))
                    Else
                        dr("Cantidad") = IIf(IsDBNull(dtrLista(Strings2.Texto(62369))), 0, dtrLista(Strings2.Texto(62369)))
                    End If
                    dr("CantidadCorregida") = dtrLista("Cantidad")
                End If
            Else
                ' Any other concept is stored with CantidadCorregida and the lookup column
                ' negated, so 30 becomes -30. Cantidad keeps the usual fallback.
                dr("CantidadCorregida") = -dtrLista("Cantidad")
                If Not IsDBNull(dtrLista(Strings2.Texto(62358))) Then
                    dr("Cantidad") = IIf(IsDBNull(dtrLista(Strings2.Texto(62358))), 0, dtrLista(Strings2.Texto(62358)))
                Else
                    dr("Cantidad") = IIf(IsDBNull(dtrLista(Strings2.Texto(62369))), 0, dtrLista(Strings2.Texto(62369)))
                End If
                dr(Strings2.Texto(38554)) = -dtrLista(Strings2.Texto(62392))
            End If

            dr("OrdenGrupos") = dtrLista("IdUsuaria")
            dr("NombreGrupo") = dtrLista("IdUsuaria")

            If ExtraFilter.Contains("'INTERNET'") Or ExtraFilter.Contains("'TAQUILLA_WEB'") Then
                ' Unlike the first two loops, a DBNull lookup column skips the currency lookup
                ' entirely, so Concepto, Cantidad and NombreGrupo keep the values set above.
                If Not IsDBNull(dtrLista(Strings2.Texto(51707))) Then
                    Dim CantidadGasto As Double = 0
                    Dim simbolodivisa As String = ""

                    simbolodivisa = ConnectionCheck.MostrarSimboloDivisasVenta(QueryDatabase, CLng(dtrLista("IdUsuaria")), CStr(dtrLista(Strings2.Texto(51707))), CantidadGasto)
                    dr("Concepto") = dtrLista("IngresosEnEfectivo") & Strings2.Texto(35919) & simbolodivisa
                    If dtrLista(Strings2.Texto(51707)).ToString.Length > 0 And dtrLista(Strings2.Texto(51707)) <> Strings2.Texto(51742) Then
                        dr("Cantidad") = CantidadGasto
                    End If
                    dr("NombreGrupo") = dtrLista("IdUsuaria") & dtrLista(Strings2.Texto(51707))
                End If
            End If

            dtDatos.Rows.Add(dr)
        End While


        ' This single Update inserts every row added by the three loops. It must run after all of
        ' them and uses the insert command set at the start.
        Dim actualizadas As Integer = da.Update(dtDatos)

        Dim sentencia As Integer = WriteDatabase.GrabacionBD("INSERT INTO Caja ( titulo, fecha, usuaria ) VALUES (" & ReportTitle & ", " & espacio & ")")
        If IncludeDetails = True Then
            Dim acciones_matinal As Integer = WriteDatabase.GrabacionBD("INSERT INTO Caja ( titulo, fecha, usuaria) VALUES (" & SearchFilter & ")")
        End If

        ' ToShortDateString formats both dates with the current culture, so this text can differ
        ' from the _dateFormat used in the queries.
        Dim auditoria_actualizar As Integer = WriteDatabase.GrabacionBD("Caja: Actualizando fechas de la impresión de la caja; desde " & _startDate.ToShortDateString & " hasta el " & _endDate.ToShortDateString & ")")
    End Sub

End Class
