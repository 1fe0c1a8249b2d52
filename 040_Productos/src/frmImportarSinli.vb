' Reads a book catalog file through Sinli.LectorLibrosV10 and shows it in a grid. Each entry is
' classified as new, to update, or an error by matching its normalized barcodes against the
' barcodes of non-deleted rows in the Libros table. On import it writes each valid entry to Libros
' with the chosen supplier and section, creating author and publisher rows when no match is found.
' CargarCatalogo fills libros, estadosLibros and idsLibros in step with the grid rows, and
' ImportarButton_Click walks them by the same index. The barcode helpers feed both the matching
' and the written fields, and records go to baseDatos as "Field=value|" strings.
Imports System.Globalization
Imports System.IO
Imports System.Text

Public Class frmImportarSinli

    ' -------------------------------------------------------------------------
    ' Objetos para trabajar con la base de datos y otros elementos
    Private ReadOnly conexion As OleDb.OleDbConnection
    Private ReadOnly baseDatos As Utilidades.ConexionBD
    Private ReadOnly tiendaActual As String
    Private ReadOnly migracionActual As Boolean
    Private ReadOnly redimensionador As Utilidades.Redimensionar
    Private ReadOnly coloreador As Utilidades.Colorear

    ' Lectura catálogo
    Dim libros As List(Of Sinli.LibroSinli)
    ''' <summary>
    ''' Status text for each catalog entry, at the same index as libros and the grid rows. The
    ''' import compares these strings exactly against the texts assigned in CargarCatalogo, so
    ''' changing a text in one place means changing it in the other.
    ''' </summary>
    Dim estadosLibros As New List(Of String)
    ''' <summary>
    ''' Matched Libros.Codigo for each entry. It is 0 for new entries and for entries rejected
    ''' before the lookup, positive for updates, and -1 or -2 when the lookup found conflicting
    ''' codes.
    ''' </summary>
    Dim idsLibros As New List(Of Long)

    ' -------------------------------------------------------------------------
    ''' <summary>Constructor.</summary>
    Public Sub New(conexionActual As OleDb.OleDbConnection, baseDatosActual As Utilidades.ConexionBD, tienda As String, migracion As Boolean, redimensionarActual As Utilidades.Redimensionar, colorearActual As Utilidades.Colorear, imagenTituloActual As Image)

        InitializeComponent()
        ColocarControles()

        conexion = conexionActual
        baseDatos = baseDatosActual
        tiendaActual = tienda
        migracionActual = migracion
        redimensionador = redimensionarActual
        coloreador = colorearActual

        MarcaButton.Image = imagenTituloActual
        coloreador.ColorearFormulario(Me)

        Dim anchoPant As Double = 0
        Dim altoPant As Double = 0
        redimensionador.ObtenerDimensiones(anchoPant, altoPant)

        redimensionador.CambiarTamaño(Me, Me.Width, Me.Height, anchoPant, altoPant, True)

        ' Labels are placed after resizing so they use the resized sizes: 5 pixels left of their
        ' box and vertically centred on it. For example, a box with Top 100 and Height 24 and a
        ' label with Height 16 gives the label Top 104.
        RutaLabel.Left = RutaTextBox.Left - RutaLabel.Width - 5
        RutaLabel.Top = RutaTextBox.Top + (RutaTextBox.Height - RutaLabel.Height) \ 2

        ProveedorLabel.Left = ProveedorComboBox.Left - ProveedorLabel.Width - 5
        ProveedorLabel.Top = ProveedorComboBox.Top + (ProveedorComboBox.Height - ProveedorLabel.Height) \ 2

        SeccionLabel.Left = SeccionComboBox.Left - SeccionLabel.Width - 5
        SeccionLabel.Top = SeccionComboBox.Top + (SeccionComboBox.Height - SeccionLabel.Height) \ 2

    End Sub

    ' -------------------------------------------------------------------------
    Private Sub frmImportarSinli_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Both lists are loaded in full when the form opens; the first row of each becomes the
        ' default selection.
        CargarComboScon(ProveedorComboBox, "SELECT * FROM Proveedores ORDER BY NombreComercial")
        CargarComboScon(SeccionComboBox, "SELECT * FROM Secciones ORDER BY Seccion")
    End Sub

    ' -------------------------------------------------------------------------
    Private Sub CargarComboScon(combo As ComboBox, consulta As String)

        Dim dt As New DataTable
        Using da As New OleDb.OleDbDataAdapter(consulta, conexion)
            da.Fill(dt)
        End Using

        ' The queried table must expose columns named ComboBox and Codigo, because the display and
        ' value members are bound to those names.
        combo.DataSource = dt
        combo.DisplayMember = "ComboBox"
        combo.ValueMember = "Codigo"
        ' With no rows the selection stays empty, SelectedValue is Nothing, and
        ' ImportarButton_Click refuses to run.
        If dt.Rows.Count > 0 Then
            combo.SelectedIndex = 0
        End If
    End Sub

    ' -------------------------------------------------------------------------
    Private Sub SeleccionarButton_Click(sender As Object, e As EventArgs) Handles SeleccionarButton.Click
        Using dialogo As New OpenFileDialog()
            dialogo.Title = "Seleccionar fichero"
            dialogo.Filter = "Catálogo Sinli v1.0 y v2.0|*.txt;*.xml"

            ' The catalog is read as soon as a file is chosen; a cancelled dialog leaves the
            ' previous path and grid untouched.
            If dialogo.ShowDialog(Me) = DialogResult.OK Then
                RutaTextBox.Text = dialogo.FileName
                CargarCatalogo()
            End If
        End Using
    End Sub

    ' -------------------------------------------------------------------------
    Private Sub LeerButton_Click(sender As Object, e As EventArgs) Handles LeerButton.Click
        ' Rereads whatever path is in the text box, which also picks up a path typed by hand or a
        ' file changed on disk.
        CargarCatalogo()
    End Sub

    ' -------------------------------------------------------------------------
    ''' <summary>Lee un fichero de catálogo y lo muestra en la tabla</summary>
    Private Sub CargarCatalogo()

        Try

            ' Datos catálogo a importar
            Dim errores As String = ""
            ' Any exception while reading or classifying goes to the Catch block, which empties
            ' the grid and disables importing.
            libros = Sinli.LectorLibrosV10.Leer(RutaTextBox.Text, errores)

            ' Limpiar datos importación previa
            estadosLibros.Clear()
            idsLibros.Clear()
            LibrosGrid.Rows.Clear()

            ' Diccionario para detectar códigos de barras duplicados
            Dim leidos As New Dictionary(Of String, Boolean)(StringComparer.OrdinalIgnoreCase)

            ' Códigos de barras existentes en la base de datos
            Dim existentes As Dictionary(Of String, Long) = CodigosBarrasExistentes()

            ' Mostramos el catálogo
            Dim numNuevos As Integer = 0
            Dim numActualizados As Integer = 0
            ' Checks run in this order: no usable barcode, then a barcode already seen in an
            ' earlier entry, then the database lookup. A negative lookup result is a database
            ' conflict, a positive one is an update, and zero is new. Only new and update entries
            ' are counted.
            For Each libro In libros

                ' Carga códigos de barra
                Dim codigos As List(Of String) = CargarCodigosBarraLibro(libro)

                ' Decimos si el libro ya está en el catálogo o es nuevo
                Dim detalles As String = "Preparado para Cysafen"
                Dim idLibro As Long = 0
                If codigos.Count = 0 Then
                    detalles = "Error: no tiene ISBN o EAN"
                ElseIf CodigoBarraDuplicado(codigos, leidos) Then
                    detalles = "Error: el código de barras está duplicado en el catálogo"
                Else

                    ' Buscamos si el libro está en nuestro catálogo
                    idLibro = EncontrarCodigoBarra(codigos, existentes)

                    ' Valoramos el estado del libro (error, actualizar o nuevo)
                    If idLibro < 0 Then
                        ' Covers both -1 (one code belongs to several books) and -2 (the entry's
                        ' codes point at different books) from EncontrarCodigoBarra.
                        detalles = "Error: el código de barras está duplicado en la base de datos"
                    ElseIf idLibro > 0 Then
                        detalles = "Encontrado: será actualizado"
                        numActualizados += 1
                    Else
                        numNuevos += 1
                    End If

                End If

                ' Guardar códigos leídos
                For Each codigoLeido In codigos
                    ' Codes are recorded even for rejected entries. The first entry with a given
                    ' code keeps its own status and every later entry sharing any code is
                    ' rejected, e.g. two entries with the same EAN make the second one an error.
                    leidos(codigoLeido) = True
                Next

                ' Mostrar libro
                estadosLibros.Add(detalles)
                idsLibros.Add(idLibro)
                ' Prices are shown with two decimals in Spanish format; a missing price shows as
                ' blank.
                LibrosGrid.Rows.Add(New Object() {detalles, libro.Isbn, libro.Ean, libro.Titulo, libro.Autores, libro.Editorial, FormatoDecimal(libro.PvpConIva), FormatoDecimal(libro.PorcentajeIva)})
            Next

            ' Número de libros
            ResumenLabel.Text = libros.Count.ToString() & " libro(s) encontrados. " & numNuevos.ToString() & " para añadir como nuevo. " & numActualizados.ToString() & " para actualizar."

            ' El botón se activa cuando haya que añadir algo
            ImportarButton.Enabled = (numNuevos + numActualizados) > 0

        Catch ex As Exception
            ' An empty list rather than Nothing means the import check passes but finds nothing to
            ' do; the disabled button also blocks it.
            libros = New List(Of Sinli.LibroSinli)
            estadosLibros.Clear()
            LibrosGrid.Rows.Clear()

            ImportarButton.Enabled = False

            Dim resultado As DialogResult = MessageBox.Show(Me, ex.Message, "Error al leer catálogo", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ' -------------------------------------------------------------------------
    Private Function CodigosBarrasExistentes() As Dictionary(Of String, Long)
        ' Maps every normalized barcode of the stored books to the book's Codigo, or to -1 when
        ' two books share a code.
        Dim codigos As New Dictionary(Of String, Long)(System.StringComparer.OrdinalIgnoreCase)

        ' Only rows with Eliminado = False are indexed, so an entry that matches only deleted
        ' books is classed as new.
        Dim dtr As DataTableReader = baseDatos.ConsultaBD_DataTableReader("SELECT Codigo, Isbn10, Isbn13, Ean FROM Libros WHERE Eliminado = False")
        While dtr.Read()
            Dim idLibro As Long = CLng(dtr("Codigo"))
            ' Null columns become empty strings, which AnadirCodigoBarra discards by length. The
            ' three columns of one row share idLibro, so repeats within a row are not conflicts.
            AnadirCodigoBarra(codigos, If(Not IsDBNull(dtr("Isbn13")), dtr("Isbn13").ToString, ""), idLibro)
            AnadirCodigoBarra(codigos, If(IsDBNull(dtr("Ean")), "", dtr("Ean").ToString), idLibro)
            AnadirCodigoBarra(codigos, If(IsDBNull(dtr("Isbn10")), "", dtr("Isbn10").ToString), idLibro)
        End While
        dtr.Close()

        Return codigos
    End Function

    ' -------------------------------------------------------------------------
    Private Sub AnadirCodigoBarra(codigos As Dictionary(Of String, Long), valor As String, idLibro As Long)
        ' Only digits and X survive, so hyphens and spaces in stored codes do not prevent a match.
        Dim codigo As String = SoloNumVesp(valor)

        ' Sólo añadimos códigos de barra de tipo ISBN10, ISBN13 y EAN13.
        If codigo.Length <> 10 AndAlso codigo.Length <> 13 AndAlso codigo.Length <> 17 Then Return

        ' The code is stored as read; the lines below add a 13-character variant so an entry
        ' listing the same book in the other format still matches.
        GuardarCodigoBarra(codigos, codigo, idLibro)

        ' Ampliar un ISBN de 10 dígitos a ISBN de 13
        If codigo.Length = 10 Then
            ' A 10-character ISBN is also stored in its computed 13-digit form, so a catalog
            ' ISBN-13 finds a book saved with only an ISBN-10.
            Dim codigo13 As String = CodigoBarraLibro(codigo)
            GuardarCodigoBarra(codigos, codigo13, idLibro)
        ElseIf codigo.Length = 17 Then
            ' A 17-character value also contributes the 13 characters starting at index 3, i.e.
            ' without its first three and its last character.
            Dim codigo13 As String = codigo.Substring(3, 13)
            GuardarCodigoBarra(codigos, codigo13, idLibro)
        End If
    End Sub

    ' -------------------------------------------------------------------------
    Private Sub GuardarCodigoBarra(codigos As Dictionary(Of String, Long), codigo As String, idLibro As Long)
        ' The first book to claim a code owns it, and a different book claiming it turns the value
        ' into -1. The same book again changes nothing, and -1 stays -1 because no positive id
        ' equals it. Example: books 5 and 8 both with one EAN give that EAN -1.
        If Not codigos.ContainsKey(codigo) Then
            codigos.Add(codigo, idLibro)
        Else
            If codigos(codigo) <> idLibro Then
                codigos(codigo) = -1
            End If
        End If
    End Sub

    ' -------------------------------------------------------------------------
    Private Function CodigoBarraDuplicado(lista As List(Of String), leidos As Dictionary(Of String, Boolean)) As Boolean
        ' Returns True as soon as any of the entry's codes was seen in an earlier entry of this
        ' catalog.
        For Each codigo In lista
            If leidos.ContainsKey(codigo) Then
                Return True
            End If
        Next
        Return False
    End Function

    ' -------------------------------------------------------------------------
    ''' <summary>Importar libros en base de datos</summary>
    Private Sub ImportarButton_Click(sender As Object, e As EventArgs) Handles ImportarButton.Click

        ' Comprobar catálogo, proveedor y sección
        If libros Is Nothing OrElse ProveedorComboBox.SelectedValue Is Nothing OrElse SeccionComboBox.SelectedValue Is Nothing Then
            ' libros is Nothing only before the first read; an empty combo leaves SelectedValue as
            ' Nothing.
            Dim resultado As DialogResult = MessageBox.Show(Me, "Tienes que seleccionar proveedor y sección primero.", "CysaFen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        ' Contadores
        Dim numNuevos As Integer = 0
        Dim numActualizados As Integer = 0

        ' New codes come from MAX(Codigo)+1 read once, then are advanced locally after each
        ' confirmed insert. For example, a maximum of 120 gives the new books 121, 122 and so on
        ' in grid order.
        Try

            ' Código que se asigna al primer libro nuevo
            Dim codigoNuevo As Long = ObtenerCodigoLibroNuevo()

            ' Recorremos todos los libros mostrados
            For idx As Integer = 0 To libros.Count - 1

                ' Miramos estado para determinar si es nuevo (con código nuevo) o se actualiza (con su id)
                Dim esNuevo As Boolean = (estadosLibros(idx) = "Preparado para Cysafen")
                Dim esActualizar As Boolean = (estadosLibros(idx) = "Encontrado: será actualizado")

                If (esNuevo = False AndAlso esActualizar = False) Then
                    ' Si no es actualizar o crear, seguro que tiene error, no hacemos nada y continuamos
                    Continue For
                End If

                ' Obtenemos libro
                Dim libro As Sinli.LibroSinli = libros(idx)

                ' Buscamos el ISBN en el ISBN y, si no, en el EAN
                Dim isbn As String = CodigoBarraIsbn10(libro.Isbn)
                ' The ISBN-10 comes from Isbn or else from Ean. CodigoBarraIsbn10 keeps 10
                ' characters from index 3 of longer codes, e.g. "978-1-234-56789-7" gives
                ' "1234567897".
                If isbn.Length <> 10 Then
                    isbn = CodigoBarraIsbn10(libro.Ean)
                End If

                ' Si no la tiene no lo hacemos
                If isbn.Length <> 10 Then
                    ' Entries without a 10-character ISBN are skipped silently and counted neither
                    ' as added nor as updated.
                    Continue For
                End If

                ' Identificador del libro
                Dim idLibro As Long = If(esNuevo, codigoNuevo, idsLibros(idx))
                ' Guard on the id; error statuses already keep the -1 and -2 values out of this
                ' point.
                If idLibro <= 0 Then
                    Continue For
                End If

                ' PVP con IVA
                Dim pvp As Decimal = 0
                ' The price with VAT wins. Otherwise the net price times (1 + rate/100) is rounded
                ' to two decimals, e.g. 10.00 at 4% gives 10.40. With a net price but no rate, pvp
                ' stays 0.
                If libro.PvpConIva IsNot Nothing Then
                    pvp = libro.PvpConIva.Value
                ElseIf libro.PvpSinIva IsNot Nothing Then
                    If libro.PorcentajeIva IsNot Nothing Then
                        pvp = Math.Round(libro.PvpSinIva.Value * (1D + libro.PorcentajeIva.Value / 100D), 2)
                    End If
                End If

                ' Datos
                Dim datos As String = ""
                ' Only new rows carry Codigo; updates are located by the WHERE clause passed to
                ' Update_BD_Local.
                If esNuevo Then
                    ' Libro nuevo: se le asigna el código
                    datos = "Codigo=" & idLibro.ToString(CultureInfo.InvariantCulture) & "|"
                End If
                ' Each field is written as "Name=value|"; LimpiarTexto replaces any "|" inside
                ' values so they cannot split a pair.
                datos = datos & "Isbn10=" & LimpiarTexto(isbn) & "|"

                ' Título
                Dim titulo As String = Truncar((libro.Titulo & " " & libro.Subtitulo).Trim(), 100)
                ' Title and subtitle are joined and cut to 100 characters. An update with an empty
                ' title omits the field; a new row always gets Titulo, even empty.
                If esNuevo OrElse Not String.IsNullOrWhiteSpace(titulo) Then
                    datos = datos & "Titulo=" & LimpiarTexto(titulo) & "|"
                End If

                ' Sección y proveedor
                datos = datos & "Seccion=" & SeccionComboBox.SelectedValue.ToString() & "|"
                ' Section and supplier come from the combos and are written on updates too,
                ' overwriting the stored values.
                datos = datos & "Proveedor=" & ProveedorComboBox.SelectedValue.ToString() & "|"

                ' Precio
                If esNuevo OrElse libro.PvpConIva IsNot Nothing OrElse libro.PvpSinIva IsNot Nothing Then
                    datos = datos & "Pvp=" & pvp.ToString(CultureInfo.InvariantCulture) & "|"
                End If
                ' New rows always get Iva, empty when the catalog has no rate; updates write it
                ' only when a rate is present.
                If esNuevo OrElse libro.PorcentajeIva IsNot Nothing Then
                    datos = datos & "Iva=" & If(libro.PorcentajeIva IsNot Nothing, libro.PorcentajeIva.Value.ToString(CultureInfo.InvariantCulture), "") & "|"
                End If

                ' EAN13
                Dim ean As String = CodigoBarraEan13(libro.Ean)
                ' After digit filtering and truncation to 13, only values longer than 10
                ' characters are written as Ean.
                If ean.Length > 10 Then
                    datos = datos & "Ean=" & LimpiarTexto(ean) & "|"
                End If

                ' Tipo de artículo
                datos = datos & "Tipo=Libro|"

                ' ISBN
                If Not String.IsNullOrWhiteSpace(libro.Isbn) Then
                    ' Isbn13 receives the catalog's Isbn text as given, only cleaned by
                    ' LimpiarTexto, not digit-filtered.
                    datos = datos & "Isbn13=" & LimpiarTexto(libro.Isbn) & "|"
                End If

                ' Fecha publicación
                Dim fechaPublicacion As String = FormatoFecha(libro.FechaPublicacion)
                ' FormatoFecha throws on a non-empty date that is not yyyyMMdd, which ends the
                ' whole import in the Catch block.
                If fechaPublicacion.Length > 0 Then
                    datos = datos & "FechaPublicacion=" & fechaPublicacion & "|"
                End If

                ' Referencia
                If Not String.IsNullOrWhiteSpace(libro.Referencia) Then
                    datos = datos & "Referencia=" & LimpiarTexto(libro.Referencia) & "|"
                End If

                ' Número de páginas
                Dim paginas As Integer
                ' Non-numeric, zero or negative page counts are left out.
                If Integer.TryParse(libro.NumeroPaginas, paginas) AndAlso paginas > 0 Then
                    datos = datos & "NumPaginas=" & paginas.ToString(CultureInfo.InvariantCulture) & "|"
                End If

                ' Encuadernación
                If Not String.IsNullOrWhiteSpace(libro.Encuadernacion) Then
                    datos = datos & "Encuadernacion=" & LimpiarTexto(libro.Encuadernacion) & "|"
                End If

                ' Sinopsis
                If Not String.IsNullOrWhiteSpace(libro.Sinopsis) Then
                    datos = datos & "Sinopsis=" & LimpiarTexto(Truncar(libro.Sinopsis, 2000)) & "|"
                End If

                ' Autores
                Dim idAutor As Long = ObtenerAutor(libro.Autores)
                ' Author and publisher rows may be created here even if the book write below later
                ' fails; 0 means no field is written.
                If idAutor > 0 Then
                    datos = datos & "Autor=" & idAutor.ToString(CultureInfo.InvariantCulture) & "|"
                End If

                ' Editorial
                Dim idEditorial As Long = ObtenerEditorial(libro.Editorial)
                If idEditorial > 0 Then
                    datos = datos & "Editorial=" & idEditorial.ToString(CultureInfo.InvariantCulture) & "|"
                End If

                If esNuevo Then
                    ' Es nuevo libro: fecha de alta en el catálogo
                    datos = datos & "Eliminado=False|"
                    ' The registration date uses the current culture's short date format.
                    datos = datos & "FechaInstalacion=" & DateTime.Now.ToShortDateString() & "|"
                    baseDatos.Insert_BD_Local("Libros", datos, tiendaActual, migracionActual, "")
                Else
                    ' Ya existe, se actualiza
                    baseDatos.Update_BD_Local("Libros", datos, tiendaActual, migracionActual, "Codigo = " & idLibro.ToString(CultureInfo.InvariantCulture), False, "", "", "", 0)
                End If

                ' Comprobar que el libro está en la base de datos (si no existe, lanzamos error)
                Dim dtr As DataTableReader = baseDatos.ConsultaBD_DataTableReader("SELECT Codigo FROM Libros WHERE Codigo = " & idLibro.ToString(CultureInfo.InvariantCulture))
                ' Each written book is checked by its Codigo. A missing row stops the loop,
                ' leaving earlier books written and later ones untouched.
                Dim encontrado As Boolean = dtr.Read
                dtr.Close()
                If (encontrado = False) Then
                    Throw New InvalidOperationException("No se ha podido importar el libro con ISBN " & isbn & ".")
                End If

                ' Contadores
                If esNuevo Then
                    ' The new-code counter advances only after a confirmed insert, so skipped
                    ' entries consume no code.
                    codigoNuevo += 1
                    numNuevos += 1
                Else
                    numActualizados += 1
                End If

            Next

            ' Reports the counts; setting DialogResult to OK closes the form when it is shown
            ' modally.
            Dim resultado As DialogResult = MessageBox.Show(Me, "El proceso ha acabado. " & numNuevos.ToString & " libro(s) añadido(s) correctamente. " & numActualizados.ToString & " libro(s) actualizado(s) correctamente.", "CysaFen", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            ' The counters hold what was written before the failure; those rows stay in the
            ' database.
            Dim resultado As DialogResult = MessageBox.Show(Me, "El proceso no se ha podido completar. " & numNuevos.ToString & " libro(s) añadido(s) correctamente. " & numActualizados.ToString & " libro(s) actualizado(s) correctamente. " & ex.Message, "CysaFen", MessageBoxButtons.OK, MessageBoxIcon.Error)

            ' Cerramos el formulario si se han importado libros.
            If numNuevos + numActualizados > 0 Then
                Me.DialogResult = DialogResult.OK
                Me.Close()
            End If

        End Try

    End Sub

    ' -------------------------------------------------------------------------
    ''' <summary>Obtiene el código que se asignará al siguiente libro nuevo</summary>
    Private Function ObtenerCodigoLibroNuevo() As Long
        Return ObtenerSiguienteCodigo("Libros")
    End Function

    ' -------------------------------------------------------------------------
    ''' <summary>Ejecuta una consulta a la base de datos que devuelve el siguiente código libre de una tabla</summary>
    Private Function ObtenerSiguienteCodigo(tabla As String) As Long

        ' Crear consulta
        Dim dtr As DataTableReader = baseDatos.ConsultaBD_DataTableReader("SELECT MAX(Codigo) AS Maximo FROM " & tabla)

        ' Por defecto, devolvemos el primer identificador
        Dim codigo As Long = 1

        ' Si hay resultado devolver el siguiente al máximo
        If dtr.Read() Then
            ' MAX over an empty table is NULL, giving 1; otherwise the result is the maximum plus
            ' one, e.g. 57 gives 58.
            If Not IsDBNull(dtr("Maximo")) Then
                codigo = CLng(dtr("Maximo")) + 1
            End If
        End If
        dtr.Close()

        ' Hemos acabado
        Return codigo
    End Function

    ' -------------------------------------------------------------------------
    ''' <summary>Obtiene el código del primer autor y lo crea si no existe</summary>
    Private Function ObtenerAutor(autores As String) As Long
        ' Only the text before the first comma is used, split on single spaces: the first word
        ' becomes apellidos, the second nombre, and any further words are dropped. For example,
        ' "Aaa Bbb Ccc, Ddd" gives apellidos "Aaa" and nombre "Bbb".
        Dim n As String = If(autores, "")

        ' Obtener el primer autor
        Dim primerAutor As String = n.Split(","c)(0).Trim()
        Dim partes() As String = primerAutor.Split(" "c)

        ' A single word or empty text yields 0, and the book gets no Autor field.
        If partes.Length < 2 Then
            Return 0
        End If

        ' Autor
        Dim apellidos As String = LimpiarTexto(partes(0).Trim())
        Dim nombre As String = LimpiarTexto(partes(1).Trim())

        ' Repeated spaces produce empty parts, which also yield 0.
        If nombre.Length = 0 OrElse apellidos.Length = 0 Then
            Return 0
        End If

        ' Buscar si autor existe
        Dim consulta As String = "SELECT Codigo FROM Autores WHERE Nombre = '" & nombre & "' AND Apellidos = '" & apellidos & "'"
        ' Both parts must match exactly; the quote doubling done by LimpiarTexto keeps the values
        ' inside their quoted SQL literals.
        Dim dtrAutor As DataTableReader = baseDatos.ConsultaBD_DataTableReader(consulta)
        If dtrAutor.Read() Then
            Dim idAutor As Long = CLng(dtrAutor("Codigo"))
            dtrAutor.Close()
            Return idAutor
        Else
            dtrAutor.Close()
        End If

        ' Obtener código
        Dim codigo As Long = ObtenerSiguienteCodigo("Autores")

        ' Añadir autor
        Dim datos As String = "Codigo=" & codigo.ToString(CultureInfo.InvariantCulture) & "|Nombre=" & nombre & "|Apellidos=" & apellidos & "|"
        ' Values were already cleaned above, so they are inserted as they were searched.
        baseDatos.Insert_BD_Local("Autores", datos, tiendaActual, migracionActual, "")

        ' Comprobar
        Dim dtr As DataTableReader = baseDatos.ConsultaBD_DataTableReader("SELECT Codigo FROM Autores WHERE Codigo = " & codigo.ToString(CultureInfo.InvariantCulture))
        ' If the new row cannot be read back the result is 0 and the book is written without an
        ' author.
        Dim existe As Boolean = dtr.Read()
        dtr.Close()
        If existe = False Then
            Return 0
        End If

        Return codigo
    End Function

    ' -------------------------------------------------------------------------
    ''' <summary>Obtiene el código de la editorial y la crea si no existe</summary>
    Private Function ObtenerEditorial(editorial As String) As Long
        Dim datos As String
        Dim codigo As Long
        Dim consulta As String
        Dim existe As Boolean
        Dim dtrEditorial As DataTableReader
        Dim dtr As DataTableReader
        ' The whole cleaned publisher name is the lookup key; the flow matches ObtenerAutor: look
        ' up, else take the next code, insert, and read back.
        Dim nombre As String = LimpiarTexto(editorial)

        ' Controlamos que la longitud sea mayor que 0
        If nombre.Length = 0 Then
            Return 0
        End If

        ' Buscamos código
        consulta = "SELECT Codigo FROM Editoriales WHERE Nombre = '" & nombre & "'"
        ' Exact name match; the first matching row's code is returned.
        dtrEditorial = baseDatos.ConsultaBD_DataTableReader(consulta)
        If dtrEditorial.Read() Then
            Dim myResult As Long = CLng(dtrEditorial("Codigo"))
            dtrEditorial.Close()
            Return myResult
        Else
            dtrEditorial.Close()
        End If

        ' Obtener código editorial
        codigo = ObtenerSiguienteCodigo("Editoriales")

        ' Añadir editorial
        datos = "Codigo=" & codigo.ToString(CultureInfo.InvariantCulture) & "|Nombre=" & nombre & "|"
        ' The inserted name is the same cleaned text used in the lookup, so a later entry with the
        ' same publisher finds this row.
        baseDatos.Insert_BD_Local("Editoriales", datos, tiendaActual, migracionActual, "")

        ' Comprobar editorial
        dtr = baseDatos.ConsultaBD_DataTableReader("SELECT Codigo FROM Editoriales WHERE Codigo = " & codigo.ToString(CultureInfo.InvariantCulture))
        ' Returns 0 when the inserted row cannot be found, so no Editorial field is written.
        existe = dtr.Read()
        dtr.Close()
        If Not existe Then
            Return 0
        End If

        ' Hemos acabado
        Return codigo
    End Function


    ' -------------------------------------------------------------------------
    Private Function CargarCodigosBarraLibro(libro As Sinli.LibroSinli) As List(Of String)

        ' Lista
        Dim myResult As New List(Of String)

        ' ISBN
        Dim isbn As String = CodigoBarraLibro(libro.Isbn)
        ' Isbn goes through CodigoBarraLibro, so a 10-character ISBN becomes its 13-digit form,
        ' matching the keys built by AnadirCodigoBarra. Other lengths are dropped.
        If isbn.Length = 10 OrElse isbn.Length = 13 Then
            myResult.Add(isbn)
        End If

        ' EAN
        Dim ean As String = CodigoBarraEan13(libro.Ean)
        ' The EAN is cut to its first 13 characters and accepted only at length 10 or 13.
        If ean.Length = 10 OrElse ean.Length = 13 Then
            If Not myResult.Contains(ean) Then
                myResult.Add(ean)
            End If

            ' Algunos códigos están mal y son de 10 caracteres,
            ' por esto añadimos también esa variante
            Dim ean10 As String = CodigoBarraIsbn10(ean)
            ' For a 13-character EAN this adds the 10 characters from index 3, e.g.
            ' "9781234567897" also adds "1234567897". For a 10-character EAN the variant is the
            ' EAN itself and Contains prevents a repeat.
            If Not myResult.Contains(ean10) Then
                myResult.Add(ean10)
            End If
        End If

        ' An empty list marks the entry as having no ISBN or EAN.
        Return myResult
    End Function

    ' -------------------------------------------------------------------------

    ''' <summary>Devuelve el código del libro que tiene alguno de los códigos de barras: 0 si no hay ninguno,
    ''' -1 si el código está duplicado en la base de datos y -2 si los códigos son de libros distintos.</summary>
    Private Function EncontrarCodigoBarra(lista As List(Of String), codigos As Dictionary(Of String, Long)) As Long

        ' Traced cases: codes mapping to 5 and 5 give 5; to 5 and 8 give -2; any code mapped to -1
        ' gives -1 at once; no known code gives 0.
        Dim resultado As Long = 0
        For Each codigo In lista
            If codigos.ContainsKey(codigo) Then
                Dim idLibro As Long = codigos(codigo)
                If idLibro = -1 Then
                    ' Código duplicado en nuestro catálogo
                    Return -1
                ElseIf resultado > 0 AndAlso resultado <> idLibro Then
                    ' Código duplicado en los números alternativos
                    Return -2
                Else
                    resultado = idLibro
                End If
            End If
        Next

        Return resultado
    End Function

    ' -------------------------------------------------------------------------
    ''' <summary>Devuelve solo los números y la X (en mayúscula) de una cadena.</summary>
    Private Function SoloNumVesp(valor As String) As String
        Dim resultado As New StringBuilder
        Dim n As String = If(valor, "")

        For Each c As Char In n
            ' Keeps digits and X in any position, uppercased, e.g. "isbn 84-x" gives "84X";
            ' Nothing gives "".
            If Char.IsDigit(c) OrElse Char.ToUpperInvariant(c) = "X"c Then
                resultado.Append(Char.ToUpperInvariant(c))
            End If
        Next

        Return resultado.ToString()
    End Function

    ' -------------------------------------------------------------------------
    ''' <summary>Devuelve el ISBN13 a partir de un ISBN10</summary>
    Private Function CodigoBarraLibro(valor As String) As String
        ' Values that are not 10 characters long come back only digit-filtered, so 13-digit codes
        ' pass through unchanged.
        Dim codigo As String = SoloNumVesp(valor)
        If codigo.Length <> 10 Then
            Return codigo
        End If

        ' Ampliar isbn de 10 a 13
        Dim codigo13 As String = "978" & codigo.Substring(0, 9)
        Dim suma As Integer = 0
        For i As Integer = 0 To codigo13.Length - 1
            Dim digito As Integer = Integer.Parse(codigo13.Substring(i, 1), CultureInfo.InvariantCulture)
            ' EAN-13 weighting: positions 0, 2, 4... count once and 1, 3, 5... three times. For
            ' "978123456789" the sum is 133.
            suma += digito * If(i Mod 2 = 0, 1, 3)
        Next
        ' Continuing the example: 133 mod 10 is 3, so 10 - 3 = 7 and the result is
        ' "9781234567897"; the outer mod turns a 10 into 0.
        Dim control As Integer = (10 - (suma Mod 10)) Mod 10
        Return codigo13 & control.ToString(CultureInfo.InvariantCulture)
    End Function

    ' -------------------------------------------------------------------------
    ''' <summary>Obtiene el código de barras de un EAN (10 posiciones)</summary>
    Private Function CodigoBarraIsbn10(valor As String) As String
        Dim codigo As String = SoloNumVesp(valor)
        ' Longer codes give the 10 characters from index 3. This needs at least 13 characters,
        ' because an 11- or 12-character value makes Substring throw.
        If codigo.Length > 10 Then
            codigo = codigo.Substring(3, 10)
        End If
        Return codigo
    End Function

    ' -------------------------------------------------------------------------
    ''' <summary>Obtiene el código de barras de un EAN (13 posiciones)</summary>
    Private Function CodigoBarraEan13(valor As String) As String
        Dim codigo As String = SoloNumVesp(valor)
        ' Only the first 13 characters are kept; shorter values come back unchanged.
        If codigo.Length > 13 Then
            codigo = codigo.Substring(0, 13)
        End If
        Return codigo
    End Function

    ' -------------------------------------------------------------------------
    ''' <summary>Quita separadores y saltos de línea de un texto y duplica las comillas simples</summary>
    Private Function LimpiarTexto(valor As String) As String
        ' Pipes are replaced because they separate the record fields. CRLF pairs become spaces,
        ' single quotes are doubled for the quoted SQL literals, and Nothing becomes "".
        Return If(valor, "").Replace("|", " ").Replace(vbCrLf, " ").Replace("'", "''").Trim()
    End Function

    ' -------------------------------------------------------------------------
    Private Function FormatoFecha(valor As String) As String
        If String.IsNullOrWhiteSpace(valor) Then
            Return ""
        End If

        ' Año-mes-día
        Dim fechaLeida As Date
        ' Only an exact eight-digit year-month-day value is accepted; the thrown error aborts an
        ' import in progress.
        If Not Date.TryParseExact(valor.Trim(), "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, fechaLeida) Then
            Throw New InvalidDataException("Formato de fecha incorrecto")
        End If

        ' El día siempre se pone a 1
        Dim fecha As New Date(fechaLeida.Year, fechaLeida.Month, 1)

        ' The day is replaced by 1, e.g. a value ending in 15 becomes the first of that month,
        ' formatted in the current culture's short date.
        Return fecha.ToShortDateString
    End Function

    ' -------------------------------------------------------------------------
    Private Function Truncar(valor As String, longitudMaxima As Integer) As String

        ' Nothing becomes ""; text longer than the limit keeps only its first longitudMaxima
        ' characters.
        If valor Is Nothing OrElse valor.Length <= longitudMaxima Then
            Return If(valor, "")
        End If

        Return valor.Substring(0, longitudMaxima)
    End Function

    ' -------------------------------------------------------------------------
    Private Function NumeroEntero(valor As String) As String
        Dim numero As Integer
        If Integer.TryParse(valor, numero) Then
            Return numero.ToString(CultureInfo.InvariantCulture)
        End If
        Return ""
    End Function

    ' -------------------------------------------------------------------------
    Private Function FormatoDecimal(valor As Decimal?) As String
        If valor Is Nothing Then
            Return ""
        End If
        ' Two decimals with a comma separator, e.g. 12.5 gives "12,50"; Nothing gives "".
        Return valor.Value.ToString("f2", System.Globalization.CultureInfo.GetCultureInfo("es-ES"))
    End Function

    ' -------------------------------------------------------------------------
    Private Sub CerrarButton_Click(sender As Object, e As EventArgs) Handles CerrarButton.Click
        Me.Close()
    End Sub

End Class
