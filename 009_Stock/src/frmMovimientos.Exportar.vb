' Builds a semicolon-separated invoice file from the rows selected in the movements grid. The
' method checks permission and selection, then collects distinct integers from the selected rows
' and uses them to query GastosStock rows of Tipo 1. It validates each returned row, turns it into
' a CSV line, and adds up the quantity, gross and net totals. It then reads header and footer
' concepts from VistaFrmPedidosGastos and writes two header lines, the item lines and a totals
' line to a file chosen in a save dialog. Failed checks before the query show a message and
' return, while failures from the query onward throw.
Imports System.IO
Imports System.Text
Imports System.Globalization
Imports StockApp.Support

Partial Public Class frmMovimientos
    Inherits System.Windows.Forms.Form

    Private Sub ExportSelectedMovements()

        Dim Dr As DataTableReader

        Dim gsLineas As New List(Of Integer)

        Dim CodigoGasto As Integer
        Dim Obs1Gasto As String
        Dim Obs2Gasto As String
        Dim PrimerCodigo As Integer

        Dim CodigoArticulo As Integer
        Dim NombreArticulo As String
        Dim Referencia As String
        Dim Detalle As String
        Dim CodigoFabricante As String
        Dim NumLineasInsertadas As Integer = 0

        Dim Resultado As DialogResult
        Dim IdLinea As Integer
        Dim sSql As String

        Dim ArrGastos As New List(Of String)
        Dim ArrCsv As New List(Of String)

        Dim tImporte As Decimal = 0
        Dim tBase As Decimal = 0
        Dim cImporte As Decimal


        ' Without the expense permission the method returns without any message.
        If Not AppState.Trabajador_Permisos.Contains(PERMISO_GASTOS) Then
            Exit Sub
        End If

        If Me.MovementsGrid.SelectedRows.Count = 0 Then
            Resultado = MessageBox.Show(Me, "No hay líneas seleccionadas.", TITULO_MENSAJES, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' Every selected row must have a non-null IdPedidoLinea equal to 0 and a positive whole
        ' Cantidad, or the whole export stops with a message.
        For Each Fila As DataGridViewRow In Me.MovementsGrid.SelectedRows

            If Fila.IsNewRow OrElse _
                IsDBNull(Fila.Cells("IdPedidoLinea").Value) OrElse _
                Convert.ToInt32(Fila.Cells("IdPedidoLinea").Value) <> 0 Then

                Resultado = MessageBox.Show(Me, "Hay líneas de pedido. RECIBIR Ó VER DESGLOSE", TITULO_MENSAJES, MessageBoxButtons.OK, MessageBoxIcon.Error)

                Exit Sub

            End If

            Dim Cantidad As Integer
            If Not Integer.TryParse(Convert.ToString(Fila.Cells("Cantidad").Value), Cantidad) OrElse Cantidad <= 0 Then

                Resultado = MessageBox.Show(Me, "Cantidad no válida", TITULO_MENSAJES, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub

            End If

            ' Only distinct values are kept, so selecting two rows with Cantidad 5 adds 5 once,
            ' and the list order follows SelectedRows.
            If Not gsLineas.Contains(Cantidad) Then
                gsLineas.Add(Cantidad)
            End If

        Next

        ' The distinct values become the ID IN list. Because every value passed the Cantidad > 0
        ' check, the list is never empty here.
        sSql = " SELECT * FROM GastosStock WHERE Tipo = " & CStr(1) & _
               " AND ID IN (" & _
               String.Join(",", gsLineas.ConvertAll(Of String)(AddressOf FormatInt).ToArray()) & _
               ") ORDER BY ID"

        Dr = _database.ConsultaBD_DataTableReader(sSql)

        ArrGastos = New List(Of String)

        CodigoGasto = 0
        Obs1Gasto = ""
        Obs2Gasto = ""
        ' The first collected value later names the file and fills the zero-padded code field of
        ' the second header line.
        PrimerCodigo = gsLineas(0)
        NumLineasInsertadas = 0
        tImporte = 0
        tBase = 0
        IdLinea = 0

        ' IdLinea counts rows read, so the check after the loop can compare it with the number of
        ' distinct values requested.
        While Dr.Read

            IdLinea = IdLinea + 1

            CodigoArticulo = Convert.ToInt32(Dr("Id"))

            ' The first row fixes CodigoGasto and supplies the supplier and invoice observations.
            ' A later row with a different Id stops the export.
            If CodigoGasto = 0 Then

                CodigoGasto = CodigoArticulo

                Obs1Gasto = If(IsDBNull(Dr("Proveedor")), "", Dr("Proveedor").ToString)
                Obs2Gasto = If(IsDBNull(Dr("Factura")), "", Dr("Factura").ToString)

            ElseIf CodigoGasto <> CodigoArticulo Then

                ' Each throw inside the loop is preceded by Dr.Close so the reader is released
                ' before the exception leaves the method.
                Dr.Close()

                Throw New InvalidOperationException("Diferentes gastos en las líneas.")

            End If

            NombreArticulo = If(IsDBNull(Dr("Descripcion")), "", Dr("Descripcion").ToString)
            Referencia = If(IsDBNull(Dr("Referencia")), "", Dr("Referencia").ToString)
            Detalle = If(IsDBNull(Dr("Detalle")), "", Dr("Detalle").ToString)
            CodigoFabricante = If(IsDBNull(Dr("CodigoFabricante")), "", Dr("CodigoFabricante").ToString)

            ' A row with an empty description is accepted only if Referencia or Detalle has text.
            If NombreArticulo.Trim.Length = 0 Then
                If Referencia.Trim.Length = 0 AndAlso Detalle.Trim.Length = 0 Then
                    Dr.Close()

                    Throw New InvalidOperationException("Descripción de gasto sin nombre y con código de fabricante '" & CodigoFabricante & "'.")

                End If
            End If

            Dim Cantidad As Decimal = Convert.ToDecimal(Dr("Cantidad"))

            ' The quantity must be a whole number greater than 0 and no larger than
            ' DECIMAL_MAXIMO_CANTIDAD_EN_PED_LINEA. A value like 2.5 is rejected.
            If Cantidad <= 0 OrElse Cantidad > DECIMAL_MAXIMO_CANTIDAD_EN_PED_LINEA OrElse Decimal.Truncate(Cantidad) <> Cantidad Then
                Dr.Close()

                Throw New InvalidOperationException("Cantidad del gasto '" & CodigoFabricante & "' no válida.")
            End If

            Dim ImporteTotal As Decimal = If(IsDBNull(Dr("ImporteTotal")), 0D, Convert.ToDecimal(Dr("ImporteTotal")))
            Dim PorcIva As Decimal = If(IsDBNull(Dr("PorcIva")), 0D, Convert.ToDecimal(Dr("PorcIva")))

            If ImporteTotal < 0 OrElse ImporteTotal > ARTICULO_PVP_MAXIMO OrElse PorcIva < 0 Then
                Dr.Close()

                Throw New InvalidOperationException("Importe del gasto '" & CodigoFabricante & "' no válido.")
            End If

            ' Gives the net amount from the VAT-inclusive total. For example, ImporteTotal 121
            ' with PorcIva 21 gives 121 / 1.21 = 100.00, rounded to 2 decimals with midpoints away
            ' from zero.
            cImporte = If(PorcIva = 0, ImporteTotal, Decimal.Round(ImporteTotal / (1 + (PorcIva / 100)), 2, MidpointRounding.AwayFromZero))

            ' The format "0';'" writes the integer followed by a literal semicolon, so 3 becomes
            ' "3;".
            ArrGastos.Add(";" & _
                          ConvertirAComillasDobles(NombreArticulo, False) & _
                          ConvertirAComillasDobles(Referencia, False) & _
                          ConvertirAComillasDobles(Detalle, False) & _
                          ConvertirAComillasDobles(CodigoFabricante, False) & _
                          CInt(Cantidad).ToString("0';'", CultureInfo.InvariantCulture) & _
                          FormatearDecimalCsv(cImporte, 2) & _
                          FormatearDecimalCsv(ImporteTotal, 2) & _
                          ";" & _
                          ConvertirAComillasDobles("", False) & _
                          ConvertirAComillasDobles("", False) & _
                          ";")

            ' The line count sums quantities, not rows, so two rows of quantity 3 count as 6
            ' against NUM_LINEAS_FACTURA_MAXIMO.
            NumLineasInsertadas = NumLineasInsertadas + CInt(Cantidad)

            ' Both totals are weighted by quantity. For example, 3 units of 121 gross and 100 net
            ' add 363 and 300.
            tImporte = tImporte + (ImporteTotal * Cantidad)
            tBase = tBase + (cImporte * Cantidad)

        End While

        Dr.Close()


        ' If fewer rows come back than distinct values were requested, the export throws before
        ' any file is written.
        If IdLinea <> gsLineas.Count Then

            Throw New InvalidOperationException("Overflow de Conjunto Gastos Actual. No cuadra el número de líneas insertadas.")

        End If

        If ArrGastos.Count = 0 Then

            Resultado = MessageBox.Show(Me, "No se encontraron líneas de Gastos válidas para buscar.", TITULO_MENSAJES, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If NumLineasInsertadas > NUM_LINEAS_FACTURA_MAXIMO Then
            Throw New InvalidOperationException("Están presentes más líneas de las permitidas por factura.")
        End If

        Dim ObsCabecero As String = ""
        Dim ObsPie As String = ""

        ' Only the first row of the view is used. When the view is empty, both concepts stay empty
        ' and the check below throws.
        Dr = _database.ConsultaBD_DataTableReader("SELECT * FROM VistaFrmPedidosGastos")

        If Dr.Read Then
            ObsCabecero = If(IsDBNull(Dr("CodigoFabricante")), "", Dr("CodigoFabricante").ToString)
            ObsPie = If(IsDBNull(Dr("ConceptoPie")), "", Dr("ConceptoPie").ToString)
        End If

        Dr.Close()

        ' All four concepts must be non-blank, or the export throws.
        If ObsCabecero.Trim.Length = 0 OrElse _
            Obs1Gasto.Trim.Length = 0 OrElse _
            ObsPie.Trim.Length = 0 OrElse _
            Obs2Gasto.Trim.Length = 0 Then

            Throw New InvalidOperationException("No se encontraron conceptos válidos para buscar.")

        End If

        ArrCsv = New List(Of String)

        ' The first line holds the footer concept and the invoice observation. The second holds
        ' the header concept, the supplier, the code padded to six digits (42 becomes "000042")
        ' and today's date as dd/MM/yyyy.
        ArrCsv.Add(";" & _
                   ConvertirAComillasDobles(ObsPie, True) & _
                   ConvertirAComillasDobles(Obs2Gasto, True) & _
                   ";")

        ArrCsv.Add(";" & _
                   ConvertirAComillasDobles(ObsCabecero, True) & _
                   ConvertirAComillasDobles(Obs1Gasto, True) & _
                   PrimerCodigo.ToString(CultureInfo.InvariantCulture).PadLeft(6, "0"c) & _
                   Date.Today.ToString("';'dd/MM/yyyy", CultureInfo.InvariantCulture) & _
                   ";" & _
                   ConvertirAComillasDobles("", True))

        ArrCsv.AddRange(ArrGastos)

        ' The closing line repeats the summed quantity, followed by the gross and net totals.
        ArrCsv.Add(";" & _
                   NumLineasInsertadas.ToString("0';'", CultureInfo.InvariantCulture) & _
                   FormatearDecimalCsv(tImporte, 2) & _
                   FormatearDecimalCsv(tBase, 2) & _
                   ";")


        Using sfdDialogo As New SaveFileDialog()

            sfdDialogo.Title = "Guardar Líneas de Factura."
            sfdDialogo.Filter = "Ficheros csv|*.csv"

            sfdDialogo.FileName = "Factura para Despieces " & PrimerCodigo.ToString(CultureInfo.InvariantCulture) & " de Gastos.csv"

            ' If the dialog is cancelled, nothing is written and no confirmation is shown.
            If sfdDialogo.ShowDialog(Me) <> DialogResult.OK Then
                Exit Sub
            End If

            ' Lines are joined with the platform newline plus a trailing newline, and the text is
            ' encoded with Windows code page 1252.
            File.WriteAllText(sfdDialogo.FileName, _
                                String.Concat(String.Join(Environment.NewLine, ArrCsv.ToArray), Environment.NewLine), _
                                System.Text.Encoding.GetEncoding(1252))

        End Using

        Resultado = MessageBox.Show(Me, "Creada factura.", TITULO_MENSAJES, MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub
End Class
