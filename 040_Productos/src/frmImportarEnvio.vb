' Imports a SINLI shipment file into the Envios table and updates the matching Articulos rows.
' LeerEnvio reads the file and indexes articles by normalized ISBN/EAN, model and reference keys
' through CargarArticulos. It then gives each shipment line a status and shows it in the grid.
' Only lines left as "No registrado" can be imported. The estados list, the grid rows and
' envio.Lineas share one index, and ImportButton_Click relies on that to re-match each pending
' line, insert an Envios row keyed by its observations string, and update the article's stock and
' prices.
Imports System.Globalization
Imports System.Text

Public Partial Class frmImportarEnvio
    Private ReadOnly conexion As OleDb.OleDbConnection
    Private ReadOnly baseDatos As Utilidades.ConexionBD
    Private ReadOnly codigoTienda As String
    Private ReadOnly esMigracion As Boolean
    Private ReadOnly redimensionador As Utilidades.Redimensionar
    Private ReadOnly coloreador As Utilidades.Colorear

    ''' <summary>
    ''' Shipment from the last read. It is set to Nothing after a failed read, so the import click
    ''' then does nothing.
    ''' </summary>
    Private envio As Sinli.EnvioSinli
    ''' <summary>
    ''' One status per entry of envio.Lineas, in the same order as the grid rows. It is cleared and
    ''' refilled on every read, and updated in place by the import.
    ''' </summary>
    Private estados As New List(Of String)

    ''' <summary>
    ''' In-memory article row. Code comes from Codigo, Title from Isbn, Quantity from Stock, and
    ''' both Stock and Cost from Pres_siva. One instance is shared by every key it is indexed under,
    ''' so changes made during the import are seen through all of them.
    ''' </summary>
    Private Class ImportedItem
        Public Code As String
        Public Title As String
        Public Quantity As Decimal
        Public Stock As Decimal
        Public Cost As Decimal
    End Class

    Public Sub New(conexionActual As OleDb.OleDbConnection,
                   baseDatosActual As Utilidades.ConexionBD,
                   tienda As String, migracion As Boolean,
                   redimensionarActual As Utilidades.Redimensionar, colorearActual As Utilidades.Colorear,
                   imagenTituloActual As Image)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ColocarControles()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        conexion = conexionActual
        baseDatos = baseDatosActual
        codigoTienda = tienda
        esMigracion = migracion

        redimensionador = redimensionarActual
        coloreador = colorearActual
        FooterButton.Image = imagenTituloActual

        coloreador.ColorearFormulario(Me)

        ' Base design size, handed to redimensionador before the form is scaled.
        Dim ajusteTamanioAncho As Double = 1082
        Dim ajusteTamanioAlto As Double = 684
        redimensionador.ObtenerDimensiones(ajusteTamanioAncho, ajusteTamanioAlto)

        redimensionador.CambiarTamaño(Me, Width, Height, ajusteTamanioAncho, ajusteTamanioAlto, False)

        ' Done after resizing so the scaled sizes are used: the label sits 14 pixels left of the
        ' text box and is centred on it vertically.
        PathLabel.Left = PathTextBox.Left - PathLabel.Width - 14
        PathLabel.Top = PathTextBox.Top + (PathTextBox.Height - PathLabel.Height) \ 2
    End Sub

    Private Sub BrowseButton_Click(sender As Object, e As EventArgs) Handles BrowseButton.Click
        Using ofdFichero As New OpenFileDialog
            ofdFichero.Title = "Seleccionar archivo"
            ofdFichero.Filter = "Archivo SNL (*.snl)|*.snl"
            If ofdFichero.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                PathTextBox.Text = ofdFichero.FileName
                ' Choosing a file reads it at once. ReadButton re-reads whatever path is typed in
                ' the box.
                LeerEnvio()
            End If
        End Using
    End Sub

    Private Sub ReadButton_Click(sender As Object, e As EventArgs) Handles ReadButton.Click
        LeerEnvio()
    End Sub

    Private Sub LeerEnvio()
        Try
            ' Reading replaces the previous shipment. Any exception from here to the end of the
            ' Try goes to the Catch, which clears all state.
            envio = Sinli.LectorEnvioV08.Leer(PathTextBox.Text)

            estados.Clear()
            ShipmentGrid.Rows.Clear()

            Dim envios = CargarArticulos()

            ' Counts how many lines contain each key. ObtenerClaves removes duplicates within a
            ' line, so a key repeated inside one line counts once, while a key found in two lines
            ' gets count 2 and marks both lines as conflicting.
            Dim counterPedido = New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
            For Each linea In envio.Lineas
                For Each isbn In ObtenerClaves(linea)
                    If counterPedido.ContainsKey(isbn) Then
                        counterPedido(isbn) += 1
                    Else
                        counterPedido.Add(isbn, 1)
                    End If
                Next
            Next

            Dim lineasNoRegistradas As Integer = 0
            Dim lineasRegistradas As Integer = 0

            Dim controldearticulosrepetidos = New Dictionary(Of String, Boolean)(StringComparer.OrdinalIgnoreCase)
            For Each linea In envio.Lineas

                Dim isbns As List(Of String) = ObtenerClaves(linea)

                ' Union of the articles reached through any of the line's keys, deduplicated by
                ' Code. An article found through both its ISBN and its EAN therefore counts once.
                Dim stockLibre As New List(Of ImportedItem)
                Dim isbnconflictivo As Boolean = False
                For Each isbn In isbns
                    If counterPedido(isbn) > 1 OrElse controldearticulosrepetidos.ContainsKey(isbn) Then
                        isbnconflictivo = True
                    End If
                    If envios.ContainsKey(isbn) Then
                        For Each libreIsbn In envios(isbn)
                            If Not ContieneCodigo(stockLibre, libreIsbn.Code) Then
                                stockLibre.Add(libreIsbn)
                            End If
                        Next
                    End If
                    controldearticulosrepetidos(isbn) = True
                Next

                ' Checks run in order and the first one that applies wins. The type check requires
                ' a negative quantity for shipment type "D" and a non-negative one otherwise: "D"
                ' with Cantidad 3 gives True <> False, so the line is incongruent. Only lines that
                ' pass every earlier check reach the database lookup in AlbaranRegistrado.
                Dim estado As String
                If isbnconflictivo Then
                    estado = "Productos repetidos"
                ElseIf stockLibre.Count = 0 Then
                    estado = "No encontrado"
                ElseIf stockLibre.Count > 1 Then
                    estado = "Stock repetido"
                ElseIf envio.TipoEnvio = "D" <> (linea.Cantidad < 0) Then
                    estado = "Tipo incongruente"
                ElseIf AlbaranRegistrado(linea) Then
                    estado = "Albarán repetido"
                Else
                    estado = "No registrado"
                    lineasNoRegistradas += 1
                End If

                Dim codigoStock As String = ""
                Dim isbnStockLibre As String = ""
                Dim precioStockLibre As Decimal = 0
                ' A single match shows its code, its Isbn (Title) and its Quantity, the Stock
                ' column, in the sixth cell. Several matches show "N alternativos" with empty
                ' article fields.
                If stockLibre.Count = 1 Then
                    codigoStock = stockLibre(0).Code
                    isbnStockLibre = stockLibre(0).Title
                    precioStockLibre = stockLibre(0).Quantity
                ElseIf stockLibre.Count > 1 Then
                    codigoStock = stockLibre.Count.ToString() & " alternativos"
                End If
                ' Adding the status just before the grid row keeps estados and the rows at the
                ' same index.
                estados.Add(estado)
                Dim filaId = ShipmentGrid.Rows.Add(New Object() {estado, linea.Isbn, codigoStock, isbnStockLibre, linea.Cantidad.ToString("0.##"), precioStockLibre.ToString("0.##"), DescripcionTipo(envio.TipoEnvio)})

                ' Every line whose status isn't "No registrado" counts here and is reported as an
                ' incidence.
                If estado <> "No registrado" Then
                    lineasRegistradas += 1
                End If
            Next

            ' Import is only possible when at least one line is pending.
            ImportButton.Enabled = (lineasNoRegistradas > 0)

            SummaryLabel.Text = envio.TipoDocumento & ": " & envio.NumeroAlbaran & "; " &
                                envio.Proveedor & "; " & envio.FechaDocumento.ToString("dd/MM/yyyy") & "; " &
                                DescripcionTipo(envio.TipoEnvio) & "; " & envio.Lineas.Count.ToString() & " líneas; " &
                                lineasNoRegistradas.ToString() & " pendientes; " & lineasRegistradas.ToString() & " con incidencias."

            If envio.EstadosIncluidos > 0 Then
                SummaryLabel.Text = SummaryLabel.Text & "; " & envio.EstadosIncluidos.ToString() & " estados ignorados."
            End If
            If envio.Mensajes.Count > 0 Then
                SummaryLabel.Text = SummaryLabel.Text & "; " & envio.Mensajes.Count.ToString() & " avisos."
            End If
            If envio.TipoEnvio = "D" Then
                SummaryLabel.Text = SummaryLabel.Text & "; Los albaranes de devolución son negativos."
            End If

        Catch ex As Exception
            ' Clearing envio makes the guard in ImportButton_Click skip the import, and the
            ' exception text replaces the summary.
            envio = Nothing

            estados.Clear()
            ShipmentGrid.Rows.Clear()

            ImportButton.Enabled = False
            SummaryLabel.Text = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Loads articles with Tipo 1, or Tipo 0 with a non-empty Isbn, into a case-insensitive map
    ''' from key to articles. Ean, Isbn and Modelo are normalized through NormalizarIsbn, and
    ''' Referencia goes through AgregarReferencia. A key shared by several articles lists each of
    ''' them once, which later shows as "Stock repetido". The reader is closed after the loop.
    ''' </summary>
    Private Function CargarArticulos() As Dictionary(Of String, List(Of ImportedItem))
        Dim diccIsbnPedidos = New Dictionary(Of String, List(Of ImportedItem))(StringComparer.OrdinalIgnoreCase)

        Dim dtrDatos = baseDatos.ConsultaBD_DataTableReader("SELECT Codigo, Ean, Isbn, Stock, Pres_siva, Marca, Modelo, Referencia FROM Articulos WHERE Tipo = 1 OR (Tipo = 0 AND Isbn <> '' AND Isbn IS NOT NULL)")
        Do While dtrDatos.Read()
            Dim articulo As ImportedItem = New ImportedItem With {
                .Code = If(IsDBNull(dtrDatos("Codigo")), "", dtrDatos("Codigo").ToString()),
                .Title = If(IsDBNull(dtrDatos("Isbn")), "", dtrDatos("Isbn").ToString()),
                .Quantity = If(IsDBNull(dtrDatos("Stock")), Decimal.Zero, Convert.ToDecimal(dtrDatos("Stock"))),
                .Stock = If(IsDBNull(dtrDatos("Pres_siva")), Decimal.Zero, Convert.ToDecimal(dtrDatos("Pres_siva"))),
                .Cost = If(IsDBNull(dtrDatos("Pres_siva")), Decimal.Zero, Convert.ToDecimal(dtrDatos("Pres_siva")))
            }

            AgregarClaves(diccIsbnPedidos, If(IsDBNull(dtrDatos("Ean")), "", dtrDatos("Ean").ToString()), articulo)
            AgregarClaves(diccIsbnPedidos, If(IsDBNull(dtrDatos("Isbn")), "", dtrDatos("Isbn").ToString()), articulo)
            AgregarClaves(diccIsbnPedidos, If(IsDBNull(dtrDatos("Modelo")), "", dtrDatos("Modelo").ToString()), articulo)
            AgregarReferencia(diccIsbnPedidos, If(IsDBNull(dtrDatos("Referencia")), "", dtrDatos("Referencia").ToString()), articulo)
        Loop
        dtrDatos.Close()

        Return diccIsbnPedidos
    End Function

    ''' <summary>
    ''' NormalizarIsbn yields zero or one key. The article is added under that key unless an article
    ''' with the same Code is already listed there.
    ''' </summary>
    Private Sub AgregarClaves(diccionario As Dictionary(Of String, List(Of ImportedItem)), valor As String, articulo As ImportedItem)
        For Each isbn In NormalizarIsbn(valor)
            If Not diccionario.ContainsKey(isbn) Then
                diccionario.Add(isbn, New List(Of ImportedItem))
            End If
            If Not ContieneCodigo(diccionario(isbn), articulo.Code) Then
                diccionario(isbn).Add(articulo)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The "Referencia" prefix keeps reference keys apart from the numeric keys, which hold only
    ''' digits. For example, " ab12 " becomes "ReferenciaAB12". A blank reference leaves only the
    ''' prefix and adds nothing. ObtenerClaves builds the same form for shipment lines.
    ''' </summary>
    Private Sub AgregarReferencia(diccionario As Dictionary(Of String, List(Of ImportedItem)), valor As String, articulo As ImportedItem)
        Dim prefijo As String = "Referencia"
        Dim normalizadoIsbn = prefijo & (If(valor, "")).Trim().ToUpperInvariant()

        If normalizadoIsbn = "Referencia" Then
            Return
        End If

        If Not diccionario.ContainsKey(normalizadoIsbn) Then
            diccionario.Add(normalizadoIsbn, New List(Of ImportedItem))
        End If
        If Not ContieneCodigo(diccionario(normalizadoIsbn), articulo.Code) Then
            diccionario(normalizadoIsbn).Add(articulo)
        End If
    End Sub

    ''' <summary>
    ''' Builds a line's keys the same way CargarArticulos builds article keys, from Isbn, Ean and
    ''' Referencia, without duplicates, so the dictionary lookups line up.
    ''' </summary>
    Private Function ObtenerClaves(linea As Sinli.LineaEnvioSinli) As List(Of String)
        Dim eansLibres As New List(Of String)

        For Each ean In New String() {linea.Isbn, linea.Ean}
            For Each isbn In NormalizarIsbn(ean)
                If Not eansLibres.Contains(isbn) Then
                    eansLibres.Add(isbn)
                End If
            Next
        Next

        Dim referencia = "Referencia" & (If(linea.Referencia, "")).Trim().ToUpperInvariant()
        If referencia <> "Referencia" Then
            If Not eansLibres.Contains(referencia) Then
                eansLibres.Add(referencia)
            End If
        End If

        Return eansLibres
    End Function

    ''' <summary>
    ''' Keeps digits, turns X or x into 0, and skips hyphens and whitespace. Returns a list with at
    ''' most one 13-digit key.
    ''' </summary>
    Private Function NormalizarIsbn(valor As String) As List(Of String)
        Dim isbns = New List(Of String)
        Dim isbn As String
        With New StringBuilder
            For Each caracter As Char In (If(valor, ""))
                If Char.IsDigit(caracter) Then
                    .Append(caracter)
                ElseIf Char.ToUpperInvariant(caracter) = "X"c Then
                    .Append("0")
                ElseIf caracter <> "-"c Then
                    If Not Char.IsWhiteSpace(caracter) Then
                        ' Any other character means the value is not an ISBN/EAN, so it yields no
                        ' key. For example, "AB-123" returns an empty list.
                        Return isbns
                    End If
                End If
            Next

            isbn = .ToString()
        End With

        ' Ten digits lose their check digit. Nine digits become "978" plus those digits plus an
        ' EAN-13 check digit computed with weights 1 and 3. For example, "123456789X" becomes
        ' "1234567890", then "978123456789"; the weighted sum is 133, so the check digit is (10 -
        ' 3) Mod 10 = 7, giving "9781234567897".
        If isbn.Length = 10 Then isbn = isbn.Substring(0, 9)
        If isbn.Length = 9 Then
            Dim isbn1 = "978" & isbn.Substring(0, 9)
            Dim factor As Integer = 0
            For i = 0 To 11
                factor += Integer.Parse(isbn1.Substring(i, 1), CultureInfo.InvariantCulture) * If(i Mod 2 = 0, 1, 3)
            Next
            Dim isbn2 = isbn1
            Dim code1 As Integer = (10 - factor Mod 10) Mod 10
            isbn = isbn2 & code1.ToString(CultureInfo.InvariantCulture)
        End If

        ' After the conversion only 13-digit values pass. A 13-digit input is kept as given
        ' without verifying its check digit, and every other length gives an empty list.
        If isbn.Length = 10 OrElse isbn.Length = 13 Then
            isbns.Add(If(isbn.Length = 13, isbn.Substring(0, 13), isbn))
        End If

        Return isbns
    End Function

    ''' <summary>
    ''' Linear search by Code, used to keep article lists free of duplicates.
    ''' </summary>
    Private Function ContieneCodigo(articulos As List(Of ImportedItem), codigo As String) As Boolean
        For Each libreISbn In articulos
            If libreISbn.Code = codigo Then
                Return True
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' True when Envios already has a row whose Observaciones equals this line's observations
    ''' string. The string goes through the same EscaparTexto as the insert, so the stored value and
    ''' the searched value match.
    ''' </summary>
    Private Function AlbaranRegistrado(linea As Sinli.LineaEnvioSinli) As Boolean
        Dim condicionResultado As String = EscaparTexto(ObtenerObservaciones(linea))

        Dim posicionado As Boolean

        With baseDatos.ConsultaBD_DataTableReader("SELECT Id FROM Envios WHERE Observaciones = '" & condicionResultado & "'")
            posicionado = .Read()
            .Close()
        End With

        Return posicionado
    End Function

    ''' <summary>
    ''' Builds the identity string of a shipment line, for example "[NUM ALB
    ''' PROV]P1#A7#yyyyMMdd#3#D#N#Id:X9". It reads envio, so a shipment must have been read first.
    ''' </summary>
    Private Function ObtenerObservaciones(linea As Sinli.LineaEnvioSinli) As String
        Dim observaciones = "[NUM ALB PROV]" & envio.Proveedor.Trim() & "#" &
                            envio.NumeroAlbaran.Trim() &
                            "#" & envio.FechaDocumento.ToString("yyyyMMdd") &
                            "#" & linea.NumeroLinea.ToString(CultureInfo.InvariantCulture)

        observaciones = observaciones & "#" &
                        envio.TipoEnvio & "#" &
                        linea.Novedad

        If linea.FechaDevolucion.HasValue Then
            observaciones = observaciones & "#FD:" & linea.FechaDevolucion.Value.ToString("yyyyMMdd")
        End If

        If linea.CodigoPedido.Length > 0 Then
            observaciones = observaciones & "#Id:" & linea.CodigoPedido
        End If

        Return observaciones
    End Function

    ''' <summary>
    ''' Doubles single quotes for an SQL literal and rewrites "#Id:" as "#Id". Both the lookup and
    ''' the insert apply it.
    ''' </summary>
    Private Function EscaparTexto(valor As String) As String
        Return (If(valor, "")).Replace("'", "''").Replace("#Id:", "#Id")
    End Function

    ''' <summary>
    ''' Maps a shipment type to its display label. Unknown types are returned unchanged.
    ''' </summary>
    Private Function DescripcionTipo(tipo As String) As String
        Select Case tipo
            Case "Presupuesto"
                Return "Nuevo Presupuesto"
            Case "Pedido cliente"
                Return "Nuevo Pedido de cliente"
            Case "D"
                Return "Nuevo Devolucion"
            Case "Albaran compras"
                Return "Nuevo Albaran proveedor"
            Case Else
                Return tipo
        End Select
    End Function

    Private Sub ImportButton_Click(sender As Object, e As EventArgs) Handles ImportButton.Click
        If envio Is Nothing Then Return

        Dim importados As Integer = 0
        Dim error10 As String = "IMPORT"
        Try
            ' Articles are reloaded so stock and prices reflect the database at import time, not
            ' at read time.
            Dim envios = CargarArticulos()

            For i = 0 To envio.Lineas.Count - 1
                ' Depends on estados sharing its index with envio.Lineas. Only pending lines are
                ' written, and lines already marked "Registrado" are skipped.
                If estados(i) <> "No registrado" Then Continue For

                Dim linea = envio.Lineas(i)

                Dim stockLibre As New List(Of ImportedItem)
                For Each isbn In ObtenerClaves(linea)
                    If envios.ContainsKey(isbn) Then
                        For Each libreIsbn In envios(isbn)
                            If Not ContieneCodigo(stockLibre, libreIsbn.Code) Then
                                stockLibre.Add(libreIsbn)
                            End If
                        Next
                    End If
                Next
                ' Matching is repeated because articles may have changed since the read. Anything
                ' other than exactly one match marks the line and writes nothing for it.
                If stockLibre.Count <> 1 Then
                    estados(i) = "Sin coincidencia única"
                    ShipmentGrid.Rows(i).Cells("colEstado").Value = estados(i)
                    Continue For
                End If

                Dim libreXlinea = stockLibre(0)

                Dim nuevoPresSinIva As Decimal = CalcularPrecio(linea, envio.TipoEnvio, libreXlinea.Cost)

                Dim observaciones As String = ObtenerObservaciones(linea)

                ' error10 names the step in progress and is reported if an exception ends the
                ' loop.
                error10 = "Guardando nueva linea de envio " & linea.NumeroLinea.ToString()

                Dim comandoNuevaLinea As String
                ' The inserted Envios row stores the observations string, which later reads use to
                ' flag the line as "Albarán repetido".
                comandoNuevaLinea = "INSERT INTO Envios (Envio#, Nombre, Cantidad, Pres_siva, Observaciones, Fecha_env) VALUES ('" & libreXlinea.Code & "'"
                comandoNuevaLinea = comandoNuevaLinea & ", '" & EscaparTexto(libreXlinea.Title) & "'"
                comandoNuevaLinea = comandoNuevaLinea & ", '" & linea.Cantidad.ToString(CultureInfo.CurrentCulture) & "'"
                comandoNuevaLinea = comandoNuevaLinea & ", '" & nuevoPresSinIva.ToString(CultureInfo.CurrentCulture) & "'"
                comandoNuevaLinea = comandoNuevaLinea & ", '" & EscaparTexto(observaciones) & "'"
                comandoNuevaLinea = comandoNuevaLinea & ", '" & envio.FechaDocumento.ToShortDateString() & "')"
                baseDatos.Insert_BD_Local("Envios", comandoNuevaLinea, codigoTienda, esMigracion, "")
                error10 = "No ha guardado el envio " & libreXlinea.Code & " desde " & linea.NumeroLinea.ToString()

                ' Returns carry negative quantities, so they lower stock: 10 + (-2) = 8. Pres_civa
                ' is the net price with VAT, rounded to 2 places: 15 with 4% VAT gives 15.60.
                Dim nuevaCantidad As Decimal = libreXlinea.Quantity + linea.Cantidad
                Dim nuevoStock As Decimal = Decimal.Round(nuevoPresSinIva * (1D + linea.PorcentajeIva / 100D), 2)
                Dim stock As String = "UPDATE Articulos SET Stock = '" & nuevaCantidad.ToString(CultureInfo.CurrentCulture) & "', Pres_civa = '" & nuevoStock.ToString(CultureInfo.CurrentCulture) & "'"
                ' Pres_siva is not overwritten for "Pedido cliente", where CalcularPrecio returns
                ' the existing cost anyway.
                If envio.TipoEnvio <> "Pedido cliente" Then
                    stock = stock & ", Pres_siva = '" & nuevoPresSinIva.ToString(CultureInfo.CurrentCulture) & "'"
                End If
                ' AndAlso binds tighter than OrElse, so PVP and Porc_IVA are written for a
                ' "Normal" price, or for "Oferta" only when TipoPrecioLibre is "SI".
                If linea.TipoPrecio = "Normal" OrElse linea.TipoPrecio = "Oferta" AndAlso linea.TipoPrecioLibre = "SI" Then
                    stock = stock & ", PVP = '" & linea.PrecioConIva.ToString(CultureInfo.CurrentCulture) & "', Porc_IVA = '" & linea.PorcentajeIva.ToString(CultureInfo.CurrentCulture) & "'"
                End If
                baseDatos.Update_BD_Local("Articulos", stock, codigoTienda, esMigracion,
                                          "WHERE Articulos.Codigo = " & libreXlinea.Code,
                                          False, 0, "", "", 0)

                ' Updates the shared in-memory article so that a later line reaching the same
                ' article through a different key adds to the new quantity, not to the value
                ' loaded before the loop.
                libreXlinea.Quantity = nuevaCantidad
                libreXlinea.Stock = nuevoStock
                libreXlinea.Cost = nuevoPresSinIva

                estados(i) = "Registrado"
                ShipmentGrid.Rows(i).Cells("colEstado").Value = "Registrado"
                importados += 1
            Next

            ' Disabled after one pass even if some lines stayed unmatched. Reading the file again
            ' re-evaluates them.
            ImportButton.Enabled = False
            SummaryLabel.Text = "Importados " & importados.ToString() & " albaranes."

            ' Setting DialogResult closes the form when it is shown modally. OK is only returned
            ' when something was written.
            If importados > 0 Then
                DialogResult = System.Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            ' An exception stops the loop. Rows written before it remain, and the message reports
            ' their count and the failing step.
            SummaryLabel.Text = "Importados " & importados.ToString() & " albaranes. Error en " & error10 & " debido a " & ex.Message

            If importados > 0 Then
                DialogResult = System.Windows.Forms.DialogResult.OK
            End If
        End Try
    End Sub

    ''' <summary>
    ''' "Pedido cliente" keeps the current cost and "Presupuesto" gives 0. Any other type gets the
    ''' net price after discount, rounded to 2 places: 20 with a 25% discount gives 15.00.
    ''' </summary>
    Private Function CalcularPrecio(linea As Sinli.LineaEnvioSinli, tipoEnvio As String, costeActual As Decimal) As Decimal
        If tipoEnvio = "Pedido cliente" Then Return costeActual
        If tipoEnvio = "Presupuesto" Then Return 0

        Return Decimal.Round(linea.PrecioSinIva * (1 - linea.Descuento / 100), 2)
    End Function

End Class
