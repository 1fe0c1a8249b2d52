' Fills the invoice grid with rows from the FACTURA_CABEZA header table for the dates chosen in
' dpDesde and dpHasta, optionally limited to one series. Two refresh routines build the query text
' in the shared sSQL field and read the result row by row into new grid rows. They then call
' aplicarParametrosDataGrid, set both total labels to zero and center most column headers. Before
' either routine runs, filtroFormatoFecha must be set, and filtroSerie2Seleccionado must not be
' Nothing because its Length is read. The routines differ in the invoice-number condition, the row
' coloring by state and the tag written to cColumna.
Partial Public Class frmConsultaFacturasVF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both refresh routines overwrite this field from scratch before appending the optional series
    ''' filter and the ORDER BY clause.
    ''' </summary>
    Private sSQL As String
    ''' <summary>
    ''' Format string applied to both date pickers. Its output is joined directly after &gt;= and
    ''' &lt;=, so it must produce a literal the database accepts, including any quoting.
    ''' </summary>
    Friend filtroFormatoFecha As String
    ''' <summary>
    ''' An empty string means no series filter is added to either query.
    ''' </summary>
    Private filtroSerie2Seleccionado As String

    ''' <summary>
    ''' Rows are appended to whatever grid_Facturas already holds. Each row is tagged
    ''' "SerieSeleccionado" in cColumna.
    ''' </summary>
    Private Sub RefrescaDatos_Fecha()

        sSQL = "SELECT ""CLIENTE"", copy, ""T_CLIENT"", ""ID_CABEZA"", ""SERIE"", " & _
               """NUM_FAC"", ""FECHA"", ""FECHA_EMI"", " & _
               """GRANDTOTAL"", ""IMPUESTO"", ""TIPO_CFDI"", ""NOMBRE"", ""PARTIDAS"", uuid, ""PDF"", ""XML"",""ESTADO"",cancelo_factura FROM ""FACTURA_CABEZA""   " & _
               "WHERE ""NUM_FAC"" > '0' " & _
                "and ""FECHA"">=" & Format(dpDesde.Value, filtroFormatoFecha) & "  and ""FECHA""<=" & Format(dpHasta.Value, filtroFormatoFecha)
        If filtroSerie2Seleccionado.Length > 0 Then
            ' Single quotes in the series are doubled, so O'X becomes the SQL literal 'O''X'.
            sSQL += " AND ""SERIE""='" & filtroSerie2Seleccionado.Replace("'", "''") & "'"
        End If

        ' Rows arrive in ascending FECHA order, and the grid keeps that order because each row is
        ' added at the end.
        sSQL += " order by """ & "FECHA" & """  "

        Dim rd = bd.ConsultaBD_DataTableReader(sSQL)


        Dim irow As Integer
        Dim iGran As Double
        Dim estado As String

        While rd.Read
            irow = grid_Facturas.Rows.Add
            ' A null GRANDTOTAL becomes 0 here, so iGran is always a number.
            iGran = IIf(IsDBNull(rd.Item("GRANDTOTAL")), 0, rd.Item("GRANDTOTAL"))

            grid_Facturas.Rows(irow).Cells("CLIENTE").Value = rd.Item("CLIENTE")
            grid_Facturas.Rows(irow).Cells("FECHA").Value = IIf(IsDBNull(rd.Item("FECHA")), "", rd.Item("FECHA"))
            grid_Facturas.Rows(irow).Cells("ID_CABEZA").Value = IIf(IsDBNull(rd.Item("ID_CABEZA")), "", rd.Item("ID_CABEZA"))
            grid_Facturas.Rows(irow).Cells("FECHA_EMI").Value = IIf(IsDBNull(rd.Item("FECHA_EMI")), "", rd.Item("FECHA_EMI"))

            ' A null ESTADO becomes the empty string, which skips the coloring below and leaves
            ' the row's default background.
            estado = IIf(IsDBNull(rd.Item("ESTADO")), "", rd.Item("ESTADO"))

            If estado.Length > 0 Then


                ' The checks are case-insensitive substring tests. "CANCELADO" has its text
                ' replaced by "Cancelada" and gets no color. "Vigente" keeps its text and turns
                ' light green. Any other non-empty state, such as "Pendiente", turns light salmon.
                If estado.ToLower.Contains("cancel") Then
                    estado = "Cancelada"
                ElseIf estado.ToLower.Contains("vigent") Then
                    grid_Facturas.Rows(irow).DefaultCellStyle.BackColor = Color.LightGreen
                Else
                    grid_Facturas.Rows(irow).DefaultCellStyle.BackColor = Color.LightSalmon
                End If

            End If

            grid_Facturas.Rows(irow).Cells("ESTADO").Value = estado

            grid_Facturas.Rows(irow).Cells("PDF").Value = IIf(IsDBNull(rd.Item("PDF")), "", rd.Item("PDF"))
            grid_Facturas.Rows(irow).Cells("XML").Value = IIf(IsDBNull(rd.Item("XML")), "", rd.Item("XML"))
            grid_Facturas.Rows(irow).Cells("NUM_FAC").Value = IIf(IsDBNull(rd.Item("NUM_FAC")), "", rd.Item("NUM_FAC"))

            ' For these program types the cell receives the Double held in iGran. Otherwise it
            ' receives the reader's value as is, or 0 when that value is null.
            If tipo_programa.ToLower.Contains("bonanza") Or tipo_programa.ToLower.Contains("spv") Or tipo_programa.ToLower.Contains("compac") Then
                grid_Facturas.Rows(irow).Cells("GRANDTOTAL").Value = iGran
            Else
                grid_Facturas.Rows(irow).Cells("GRANDTOTAL").Value = IIf(IsDBNull(rd.Item("GRANDTOTAL")), 0, rd.Item("GRANDTOTAL"))
            End If

            grid_Facturas.Rows(irow).Cells("IMPUESTO").Value = IIf(IsDBNull(rd.Item("IMPUESTO")), 0, rd.Item("IMPUESTO"))

            ' Records which refresh routine filled this row.
            grid_Facturas.Rows(irow).Cells("cColumna").Value = "SerieSeleccionado"

            grid_Facturas.Columns("CLIENTE").Visible = True

            grid_Facturas.Columns("cESTADO").Visible = False

        End While

        ' The reader is closed before the grid parameters are applied.
        rd.Close()

        aplicarParametrosDataGrid()

        Dim cantidadImp, total As Double
        cantidadImp = 0.0
        total = 0.0

        ' Both labels are set from zero-valued Doubles, so they show 0 after every refresh.
        lblTotal.Text = total
        lblTotalImpuestos.Text = cantidadImp


        For Each Col As DataGridViewColumn In grid_Facturas.Columns

            ' Only the FECHA, FECHA_EMI, ESTADO and NUM_FAC headers keep their existing alignment.
            ' Every other column header is centered.
            If grid_Facturas.Columns("FECHA").Index = Col.Index Or grid_Facturas.Columns("FECHA_EMI").Index = Col.Index Or grid_Facturas.Columns("ESTADO").Index = Col.Index Or grid_Facturas.Columns("NUM_FAC").Index = Col.Index Then
            Else
                Col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End If

        Next

    End Sub

    ''' <summary>
    ''' Follows the same flow as RefrescaDatos_Fecha with three differences. The invoice-number
    ''' condition depends on the program type, cancelled rows are colored light cyan, and each row
    ''' is tagged "No.Factura".
    ''' </summary>
    Private Sub RefrescaDatos_Numero()

        ' These program types filter with NUM_FAC > '0', written as a quoted literal. All other
        ' types use the unquoted numeric condition NUM_FAC >= 1.
        If tipo_programa.ToLower.Contains("bonanza") Or tipo_programa.ToLower.Contains("spv") Or tipo_programa.ToLower.Contains("compac") Or tipo_programa.ToUpper.Contains("BSPV") Or tipo_programa.ToUpper.Contains("SPV") Then
            sSQL = "SELECT ""CLIENTE"", copy, ""T_CLIENT"", ""ID_CABEZA"", ""SERIE"", " & _
               """NUM_FAC"", ""FECHA"", ""FECHA_EMI"", " & _
               """GRANDTOTAL"", ""IMPUESTO"", ""TIPO_CFDI"", ""NOMBRE"", ""PARTIDAS"", uuid, ""PDF"", ""XML"",""ESTADO"",cancelo_factura FROM ""FACTURA_CABEZA""   " & _
               "WHERE ""NUM_FAC"" > '0' " & _
                "and ""FECHA"">=" & Format(dpDesde.Value, filtroFormatoFecha) & "  and ""FECHA""<=" & Format(dpHasta.Value, filtroFormatoFecha)
        Else
            sSQL = "SELECT ""CLIENTE"", copy, ""T_CLIENT"", ""ID_CABEZA"", ""SERIE"", " & _
               """NUM_FAC"", ""FECHA"", ""FECHA_EMI"", " & _
               """GRANDTOTAL"", ""IMPUESTO"", ""TIPO_CFDI"", ""NOMBRE"", ""PARTIDAS"", uuid, ""PDF"", ""XML"",""ESTADO"",cancelo_factura FROM ""FACTURA_CABEZA""   " & _
               "WHERE ""NUM_FAC"" >= 1 " & _
                "and ""FECHA""" & ">=" & Format(dpDesde.Value, filtroFormatoFecha) & "  and ""FECHA""<=" & Format(dpHasta.Value, filtroFormatoFecha)
        End If

        If filtroSerie2Seleccionado.Length > 0 Then
            sSQL += " AND ""SERIE""='" & filtroSerie2Seleccionado.Replace("'", "''") & "'"
        End If

        sSQL += " order by """ & "FECHA" & """"

        Dim rd = bd.ConsultaBD_DataTableReader(sSQL)

        Dim irow As Integer
        Dim iGran As Double
        Dim estado As String

        While rd.Read
            irow = grid_Facturas.Rows.Add
            iGran = IIf(IsDBNull(rd.Item("GRANDTOTAL")), 0, rd.Item("GRANDTOTAL"))

            grid_Facturas.Rows(irow).Cells("CLIENTE").Value = rd.Item("CLIENTE")
            grid_Facturas.Rows(irow).Cells("FECHA").Value = IIf(IsDBNull(rd.Item("FECHA")), "", rd.Item("FECHA"))
            grid_Facturas.Rows(irow).Cells("ID_CABEZA").Value = IIf(IsDBNull(rd.Item("ID_CABEZA")), "", rd.Item("ID_CABEZA"))
            grid_Facturas.Rows(irow).Cells("FECHA_EMI").Value = IIf(IsDBNull(rd.Item("FECHA_EMI")), "", rd.Item("FECHA_EMI"))

            estado = IIf(IsDBNull(rd.Item("ESTADO")), "", rd.Item("ESTADO"))

            If estado.Length > 0 Then

                ' Any non-empty state without "cancel" turns light salmon, so a "Vigente" row is
                ' not shown in green here.
                If estado.ToLower.Contains("cancel") Then
                    estado = "Cancelada"
                    grid_Facturas.Rows(irow).DefaultCellStyle.BackColor = Color.LightCyan
                Else
                    grid_Facturas.Rows(irow).DefaultCellStyle.BackColor = Color.LightSalmon
                End If

            End If

            grid_Facturas.Rows(irow).Cells("ESTADO").Value = estado


            grid_Facturas.Rows(irow).Cells("PDF").Value = IIf(IsDBNull(rd.Item("PDF")), "", rd.Item("PDF"))
            grid_Facturas.Rows(irow).Cells("XML").Value = IIf(IsDBNull(rd.Item("XML")), "", rd.Item("XML"))
            grid_Facturas.Rows(irow).Cells("NUM_FAC").Value = IIf(IsDBNull(rd.Item("NUM_FAC")), "", rd.Item("NUM_FAC"))

            If tipo_programa.ToLower.Contains("bonanza") Or tipo_programa.ToLower.Contains("spv") Or tipo_programa.ToLower.Contains("compac") Then
                grid_Facturas.Rows(irow).Cells("GRANDTOTAL").Value = iGran
            Else
                grid_Facturas.Rows(irow).Cells("GRANDTOTAL").Value = IIf(IsDBNull(rd.Item("GRANDTOTAL")), 0, rd.Item("GRANDTOTAL"))
            End If

            grid_Facturas.Rows(irow).Cells("IMPUESTO").Value = IIf(IsDBNull(rd.Item("IMPUESTO")), 0, rd.Item("IMPUESTO"))

            ' Marks the row as filled by the invoice-number refresh.
            grid_Facturas.Rows(irow).Cells("cColumna").Value = "No.Factura"

            grid_Facturas.Columns("CLIENTE").Visible = True

            grid_Facturas.Columns("cESTADO").Visible = False

        End While

        rd.Close()

        aplicarParametrosDataGrid()

        Dim cantidadImp, total As Double
        cantidadImp = 0.0
        total = 0.0

        lblTotal.Text = total
        lblTotalImpuestos.Text = cantidadImp


        For Each Col As DataGridViewColumn In grid_Facturas.Columns

            ' Uses the same header-alignment rule as the date routine: only these four columns are
            ' left uncentered.
            If grid_Facturas.Columns("FECHA").Index = Col.Index Or grid_Facturas.Columns("FECHA_EMI").Index = Col.Index Or grid_Facturas.Columns("ESTADO").Index = Col.Index Or grid_Facturas.Columns("NUM_FAC").Index = Col.Index Then
            Else
                Col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End If

        Next

    End Sub

End Class
