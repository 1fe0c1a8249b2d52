' Imports a Campre price-change spreadsheet, matches each change to a product, shows the outcome
' in a grid and writes the accepted prices to the products table. LeerArchivo parses the file
' through Sinli.LectorCampreV03, builds a lookup of products keyed by normalised barcodes and
' supplier references, and gives each change a status. The change list, the status list and the
' grid rows share the same index, and btnAplicar_Click depends on that alignment to update only
' rows marked PRECIO AJUSTADO. Option Compare Text makes every = and <> on strings here
' case-insensitive, including the status and price-type checks.
Option Compare Text

Imports System.Globalization
Imports Utilidades

Public Class frmImportarCampre

    Private ReadOnly conexion As OleDb.OleDbConnection
    Private ReadOnly baseDatos As ConexionBD
    Private ReadOnly codigoTienda As String
    Private ReadOnly esMigracion As Boolean
    Private ReadOnly redimensionador As Redimensionar
    Private ReadOnly coloreador As Colorear

    ''' <summary>
    ''' Changes from the last successful read; Nothing before any read or after a failed one, in
    ''' which case the apply handler does nothing.
    ''' </summary>
    Private cambios As List(Of Sinli.CambioPrecioSinli)
    ''' <summary>
    ''' One status per entry in cambios, in the same order as the grid rows; btnAplicar_Click
    ''' changes an entry to AJUSTE APLICADO once that row is written.
    ''' </summary>
    Private estados As New List(Of String)


    Public Sub New(conexionActual As OleDb.OleDbConnection, baseDatosActual As ConexionBD, tienda As String, migracion As Boolean, redimensionarActual As Utilidades.Redimensionar, colorearActual As Utilidades.Colorear, imagenTituloActual As Image)

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()
        ColocarControles()

        conexion = conexionActual
        baseDatos = baseDatosActual
        codigoTienda = tienda
        esMigracion = migracion
        redimensionador = redimensionarActual
        coloreador = colorearActual
        Me.BrandButton.Image = imagenTituloActual

        ' Color corporativo del formulario
        coloreador.ColorearFormulario(Me)

        '          Cambio de tamaño del formulario
        Dim fAltoForm, fAncoForm As Double
        ' Design size of the form, handed to the resizer before scaling.
        fAncoForm = 1288
        fAltoForm = 720
        redimensionador.ObtenerDimensiones(fAncoForm, fAltoForm)
        redimensionador.CambiarTamaño(Me, Me.Width, Me.Height, fAncoForm, fAltoForm, True)

        ' Runs after the resize so it uses the scaled positions: the label sits 20 pixels left of
        ' the path box and is centred vertically using integer division.
        Me.PathLabel.Left = Me.PathTextBox.Left - Me.PathLabel.Width - 20
        Me.PathLabel.Top = Me.PathTextBox.Top + (Me.PathTextBox.Height - Me.PathLabel.Height) \ 2

    End Sub

    Private Sub btnSeleccionar_Click(sender As Object, e As EventArgs) Handles SelectButton.Click

        Using selector As New OpenFileDialog()
            selector.Title = "Seleccionar archivo de precios Campre (Excel)"
            selector.Filter = "Archivos Excel (*.xls;*.xlsx)|*.xls;*.xlsx|Todos los archivos (*.*)|*.*"

            If selector.ShowDialog(Me) = DialogResult.OK Then
                Me.PathTextBox.Text = selector.FileName
                ' Reads straight away, so picking a file both fills the path and refreshes the
                ' grid.
                LeerArchivo()
            End If

        End Using

    End Sub

    Private Sub btnLeer_Click(sender As Object, e As EventArgs) Handles ReadButton.Click

        ' Re-reads whatever path is in the text box, so a typed or edited path can be loaded
        ' without the dialog.
        LeerArchivo()

    End Sub

    Private Sub LeerArchivo()

        Try

            Dim referenciaFichero As String = ""
            Dim tipoFichero As String = ""
            Dim fechaAplicacion As DateTime
            ' The three variables passed after the path are shown afterwards in the summary as the
            ' file reference, application date and file type; any exception here goes to the
            ' Catch, which clears everything.
            cambios = Sinli.LectorCampreV03.Leer(PathTextBox.Text, referenciaFichero, fechaAplicacion, tipoFichero)
            estados.Clear()
            Me.ChangesGrid.Rows.Clear()

            Dim indice = CargarIndiceArticulos()
            Dim procesados As New Dictionary(Of String, Boolean)(StringComparer.OrdinalIgnoreCase)
            Dim apariciones As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)

            ' First pass counts in how many changes each identifier occurs. ObtenerIdentificadores
            ' removes repeats within one change, so an ISBN equal to the EAN counts once, and a
            ' count above 1 means two file rows point to the same key.
            For Each cambio In cambios
                For Each identificador In ObtenerIdentificadores(cambio)
                    If apariciones.ContainsKey(identificador) Then
                        apariciones(identificador) += 1
                    Else
                        apariciones.Add(identificador, 1)
                    End If
                Next identificador
            Next cambio

            Dim ajustados As Integer = 0
            Dim noAjustados As Integer = 0
            For Each cambio In cambios
                Dim encontrados As New List(Of ImportRow)
                Dim identificadores = ObtenerIdentificadores(cambio)
                Dim tieneConflicto As Boolean = False
                ' Any shared identifier flags a conflict; each key present in the index adds its
                ' products to encontrados, skipping a code already there, so one article reached
                ' through both ISBN and EAN counts once.
                For Each identificador In identificadores
                    If apariciones(identificador) > 1 Then
                        tieneConflicto = True
                    End If
                    If procesados.ContainsKey(identificador) Then
                        tieneConflicto = True
                    End If
                    Dim candidatos As List(Of ImportRow) = Nothing
                    If indice.TryGetValue(identificador, candidatos) Then
                        For Each articulo In candidatos
                            If Not ContieneCodigo(encontrados, articulo.Codigo) Then
                                encontrados.Add(articulo)
                            End If
                        Next articulo
                    End If
                Next identificador

                ' Statuses are tested in priority order. For example, a change whose ISBN finds
                ' product A and whose supplier reference finds product B has two matches and
                ' becomes IDENTIFICADOR INCIERTO; a change with no usable identifier ends as NO
                ' ENCONTRADO. FECHA FUTURA depends only on the file's date, so with a future date
                ' no row is adjusted.
                Dim estado As String
                If tieneConflicto Then
                    estado = "DUPLICADO"
                ElseIf encontrados.Count = 0 Then
                    estado = "NO ENCONTRADO"
                ElseIf encontrados.Count > 1 Then
                    estado = "IDENTIFICADOR INCIERTO"
                ElseIf fechaAplicacion.Date > Date.Today Then
                    estado = "FECHA FUTURA"
                Else
                    estado = "PRECIO AJUSTADO"
                    ajustados += 1
                End If
                ' Marcar los identificadores de este cambio como procesados, para no tratarlos dos veces si aparecen en
                ' más de un registro del excel
                For Each identificador In identificadores
                    procesados(identificador) = True
                Next identificador
                ' Actualizar los datos mostrados en el formulario
                Dim codigo As String = ""
                Dim nombre As String = ""
                Dim precioActual As String = ""
                ' Product details are shown only for a single match, and the current price shown
                ' is of the same kind, with or without VAT, as the new price.
                If encontrados.Count = 1 Then
                    codigo = encontrados.Item(0).Codigo
                    nombre = encontrados.Item(0).Nombre
                    precioActual = (If(cambio.TipoPrecio = "IVA" = True, encontrados.Item(0).PrecioConIva, encontrados.Item(0).PrecioSinIva)).ToString("C2")
                ElseIf encontrados.Count > 1 Then
                    codigo = encontrados.Count.ToString & " artículos con los mismos identificadores"
                End If
                ' Added for every change whatever its status, which keeps estados aligned with
                ' cambios and the grid rows.
                estados.Add(estado)
                Dim precioNuevo As Decimal = If(cambio.TipoPrecio = "IVA" = True, cambio.PrecioConIva, cambio.PrecioSinIva)
                ' The Isbn column shows the raw file value, not the normalised keys;
                ' btnAplicar_Click later takes the product code from this row's colCodigo cell.
                ChangesGrid.Rows.Add(estado, cambio.Isbn, codigo, nombre, precioActual, precioNuevo.ToString("C2"), If(cambio.TipoPrecio = "IVA" = True, "%IVA", "Sin IVA"))
                If estado <> "PRECIO AJUSTADO" Then
                    noAjustados += 1
                End If
            Next cambio

            ' Every change is counted once as adjusted or not, so ajustados plus noAjustados
            ' equals cambios.Count; an empty tipoFichero is reported as an invalid file.
            Me.SummaryLabel.Text = cambios.Count.ToString & " cambios de precio detectados" & vbCrLf & ajustados.ToString & " ajustados automáticamente" & vbCrLf & noAjustados.ToString & " no se podrán aplicar" & vbCrLf & "Fichero: " & referenciaFichero & vbCrLf & "Estado: " & If(tipoFichero = "", "FICHERO INVÁLIDO", "Fichero válido") & vbCrLf & "Fecha: " & fechaAplicacion.ToString("dd/MM/yy") & vbCrLf
            Me.ApplyButton.Enabled = (ajustados > 0)
            If fechaAplicacion.Date > Date.Today Then
                Me.SummaryLabel.Text &= "HOY NO puede aplicarse. El archivo indica una fecha de aplicación posterior."
            End If
        Catch ex As Exception
            ' Resets all state so a failed read cannot leave the apply button enabled over old or
            ' partial rows.
            cambios = Nothing
            estados.Clear()
            Me.ChangesGrid.Rows.Clear()
            Me.ApplyButton.Enabled = False
            Me.SummaryLabel.Text = ex.Message
        End Try

    End Sub

    ''' <summary>
    ''' Reads every product once and indexes it under each normalised form of its EAN, referencia
    ''' and ISBN, plus its prefixed supplier reference. A key may list several products, which
    ''' LeerArchivo reports as an uncertain match; the descending EAN order sets the order inside
    ''' each list.
    ''' </summary>
    Private Function CargarIndiceArticulos() As Dictionary(Of String, List(Of ImportRow))

        Dim lector As DataTableReader
        Dim indice As New Dictionary(Of String, List(Of ImportRow))(StringComparer.OrdinalIgnoreCase)

        lector = baseDatos.ConsultaBD_DataTableReader("SELECT [codigo], [nombre], [ean], [referencia], [isbn], [Referencia proveedor], [Precio sin Iva], [Precio con Iva] FROM [productos] ORDER BY [ean] DESC")
        Do While lector.Read() = True

            ' Null codes and names become empty strings and null prices become 0, so a product
            ' without a price shows 0 as its current price.
            Dim articulo As New ImportRow With {
                .Codigo = If(IsDBNull(lector("codigo")), "", lector("codigo").ToString),
                .Nombre = If(IsDBNull(lector("nombre")), "", lector("nombre").ToString),
                .PrecioConIva = If(IsDBNull(lector("Precio con Iva")), 0D, Convert.ToDecimal(lector("Precio con Iva"))),
                .PrecioSinIva = If(IsDBNull(lector("Precio sin Iva")), 0D, Convert.ToDecimal(lector("Precio sin Iva")))
                                             }

            AgregarAlternativas(indice, If(IsDBNull(lector("ean")), "", lector("ean").ToString), articulo)
            AgregarAlternativas(indice, If(IsDBNull(lector("referencia")), "", lector("referencia").ToString), articulo)
            AgregarAlternativas(indice, If(IsDBNull(lector("isbn")), "", lector("isbn").ToString), articulo)

            AgregarReferencia(indice, If(IsDBNull(lector("Referencia proveedor")), "", lector("Referencia proveedor").ToString), articulo)

        Loop
        lector.Close()

        Return indice

    End Function

    ''' <summary>
    ''' Adds the product under every key ObtenerAlternativas derives; an empty or unusable value
    ''' yields no keys and adds nothing. The code check keeps one product from being listed twice
    ''' under a key, for example when its EAN and ISBN normalise alike.
    ''' </summary>
    Private Sub AgregarAlternativas(indice As Dictionary(Of String, List(Of ImportRow)), valor As String, articulo As ImportRow)

        For Each alternativa In ObtenerAlternativas(valor)
            If indice.ContainsKey(alternativa) = False Then
                indice.Add(alternativa, New List(Of ImportRow))
            End If
            If ContieneCodigo(indice(alternativa), articulo.Codigo) = False Then
                indice(alternativa).Add(articulo)
            End If
        Next alternativa

    End Sub

    ''' <summary>
    ''' Supplier references go in under a REF: prefixed key, so they never collide with a numeric
    ''' barcode key; blank references are skipped.
    ''' </summary>
    Private Sub AgregarReferencia(indice As Dictionary(Of String, List(Of ImportRow)), referencia As String, articulo As ImportRow)

        Dim clave As String = FormatearReferencia(referencia)
        If clave.Length = 0 Then
            Exit Sub
        End If
        If indice.ContainsKey(clave) = False Then
            indice.Add(clave, New List(Of ImportRow))
        End If
        If ContieneCodigo(indice(clave), articulo.Codigo) = False Then
            indice(clave).Add(articulo)
        End If

    End Sub

    ''' <summary>
    ''' Keys must come out in exactly the form CargarIndiceArticulos uses, or lookups miss: numeric
    ''' alternatives from ISBN and EAN, then the prefixed supplier reference, without repeats.
    ''' </summary>
    Private Function ObtenerIdentificadores(cambio As Sinli.CambioPrecioSinli) As List(Of String)

        ' Devuelve la lista de identificadores que pueden permitir encontrar el artículo

        Dim result As New List(Of String)
        Dim clave As String

        Dim valores() As String = {cambio.Isbn, cambio.Ean}
        For Each valor In valores
            For Each alternativa In ObtenerAlternativas(valor)
                If result.Contains(alternativa) = False Then
                    result.Add(alternativa)
                End If
            Next alternativa
        Next valor

        clave = FormatearReferencia(cambio.Referencia)
        If clave.Length > 0 Then
            If result.Contains(clave) = False Then
                result.Add(clave)
            End If
        End If

        Return result

    End Function

    ''' <summary>
    ''' Trims and upper-cases before prefixing, so " ab-12 " becomes "REF:AB-12". Nothing or blank
    ''' input gives an empty string, which callers treat as no key.
    ''' </summary>
    Private Function FormatearReferencia(texto As String) As String

        ' Formato para hacer un identificador de un código/referencia de proveedor

        Dim result As String = If(texto, "").Trim().ToUpperInvariant
        If result.Length = 0 Then
            Return ""
        End If
        Return "REF:" & result

    End Function

    ''' <summary>
    ''' Normalises a barcode or ISBN into at most one numeric key. Digits are kept, S or s counts as
    ''' 9, hyphens and whitespace are dropped, and any other character makes the whole value
    ''' unusable, returning an empty list.
    ''' </summary>
    Private Function ObtenerAlternativas(texto As String) As List(Of String)

        ' Dada un identificador, devuelve las alternativas para buscar el mismo artículo

        Dim result As New List(Of String)
        Dim digitos As String
        Dim acumulado As New Text.StringBuilder
        Dim caracter As Char
        Dim codigoBase As String
        Dim suma As Integer
        Dim alternativa As String
        Dim i As Integer

        For Each caracter In (If(texto, ""))
            If Char.IsDigit(caracter) = True Then
                acumulado.Append(caracter)
                Continue For
            End If
            If Char.ToUpperInvariant(caracter) = "S"c Then
                acumulado.Append("9")
                Continue For
            End If
            If caracter = "-"c Then
                Continue For
            End If
            If Char.IsWhiteSpace(caracter) = True Then
                Continue For
            End If
            Return result
        Next caracter

        digitos = acumulado.ToString()

        ' Twelve digits are padded with a leading zero and the last digit is replaced by a
        ' recomputed check digit with alternating weights 1 and 3. For 123456789012: base
        ' 012345678901, weighted sum 98, check (10 - 8) Mod 10 = 2, giving 0123456789012, which
        ' then passes the 13-digit rule below.
        If digitos.Length = 12 Then

            ' Se recalcula el dígito de control

            codigoBase = "0" & digitos.Substring(0, 11)
            suma = 0
            For i = 0 To 11
                suma += (Int32.Parse(codigoBase.Substring(i, 1), CultureInfo.InvariantCulture) * (If((i Mod 2) = 0, 1, 3)))
            Next i
            digitos = codigoBase & ((10 - (suma Mod 10)) Mod 10).ToString(CultureInfo.InvariantCulture)
        End If

        ' Only sequences of exactly 8, 10 or 13 digits produce a key. An 8- or 13-digit value is kept whole;
        ' a 10-digit one keeps its last six digits, so "1234567890" gives "567890".
        If digitos.Length = 8 OrElse digitos.Length = 10 OrElse digitos.Length = 13 Then
            alternativa = If(digitos.Length = 10, digitos.Substring(4, 6), digitos)
            If result.Contains(alternativa) = False Then
                result.Add(alternativa)
            End If
        End If

        Return result

    End Function

    ''' <summary>
    ''' Linear search by product code; under Option Compare Text the comparison ignores case, so
    ''' codes differing only in case count as the same product.
    ''' </summary>
    Private Function ContieneCodigo(lista As List(Of ImportRow), codigo As String) As Boolean

        For Each articulo In lista
            If articulo.Codigo = codigo Then
                Return True
            End If
        Next articulo

        Return False

    End Function

    ''' <summary>
    ''' Writes the new price, VAT rate and modified flag for each row still marked PRECIO AJUSTADO,
    ''' using the product code shown in the grid. Rows become AJUSTE APLICADO as they are written,
    ''' so after an error part way, earlier rows keep the new status and later rows are left as they
    ''' were.
    ''' </summary>
    Private Sub btnAplicar_Click(sender As Object, e As EventArgs) Handles ApplyButton.Click

        If (cambios Is Nothing) Then
            Exit Sub
        End If

        Dim aplicados As Integer = 0

        Try

            For fila = 0 To cambios.Count - 1

                If estados(fila) <> "PRECIO AJUSTADO" Then
                    Continue For
                End If

                Dim cambio As Sinli.CambioPrecioSinli = cambios(fila)
                Dim codigo As String = Me.ChangesGrid.Rows.Item(fila).Cells.Item("colCodigo").Value.ToString
                Dim precioNuevo As Decimal = If(cambio.TipoPrecio = "IVA" = True, cambio.PrecioConIva, cambio.PrecioSinIva)
                Dim columnaPrecio As String = If(cambio.TipoPrecio = "IVA" = True, "[Precio con Iva]", "[Precio sin Iva]")
                ' The column updated matches the change's price type; the numbers are formatted
                ' with the current culture.
                Dim valores As String = columnaPrecio & " = " & precioNuevo.ToString(CultureInfo.CurrentCulture) & ", iva = " & cambio.PorcentajeIva.ToString(CultureInfo.CurrentCulture) & ", modificado = True"
                Me.baseDatos.Update_BD_Local("productos", valores, codigoTienda, esMigracion, "codigo=" & codigo, False, CStr(0), "Importar precios", "", 0)
                estados(fila) = "AJUSTE APLICADO"
                Me.ChangesGrid.Rows.Item(fila).Cells.Item("colEstado").Value = "AJUSTE APLICADO"
                aplicados += 1

            Next fila

            Me.ApplyButton.Enabled = False
            Me.SummaryLabel.Text = "Ajustes aplicados: " & aplicados.ToString & "."

            ' With the form shown modally, setting DialogResult closes it and tells the caller
            ' that prices changed.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception

            Me.SummaryLabel.Text = "Ajustes aplicados: " & aplicados.ToString & ". Error: " & ex.Message

            ' OK is returned only if at least one product was updated before the error; otherwise
            ' the form stays open showing the message.
            If aplicados > 0 Then
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Snapshot of a product row used only for matching and for showing current prices; sameness
    ''' between rows is decided by Codigo.
    ''' </summary>
    Private Class ImportRow
        Public Codigo As String
        Public Nombre As String
        Public PrecioConIva As Decimal
        Public PrecioSinIva As Decimal
    End Class

End Class
