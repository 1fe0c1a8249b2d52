' Reads a Libmod XML file of book-change notices and matches each notice to existing products by
' ISBN, showing the results in a grid with a summary. Selecting or re-reading the file runs
' CargarAvisos, which builds a lookup from every product's ISBN columns with
' ObtenerIsbnConPosiblesCodigos and classifies each notice against it. Both sides go through
' LimpiarIsbn, so 10-digit and 13-digit forms of the same book share one key. The notices last
' read are kept in avisos, which is emptied when reading fails.
Option Compare Text
Imports System.Data.OleDb
Imports Utilidades

Public Class frmImportarLibmod

    Private ReadOnly conexionActual As OleDbConnection
    Private ReadOnly baseDatosActual As ConexionBD
    Private ReadOnly redimensionarActual As Redimensionar
    Private ReadOnly coloresActual As Colorear

    ' Copia de aviso
    Private avisos As List(Of Sinli.AvisoCambioLibro)

    ''' <summary>
    ''' Takes the shared connection, database helper, resize and colour helpers, and applies colours
    ''' and size before the controls are positioned.
    ''' </summary>
    Public Sub New(conexionActual As OleDbConnection, baseDatosActual As ConexionBD, redimensionarActual As Redimensionar, colorearActual As Colorear, imagenTituloActual As Image)

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        Me.conexionActual = conexionActual
        Me.baseDatosActual = baseDatosActual
        Me.redimensionarActual = redimensionarActual
        Me.coloresActual = colorearActual

        BrandButton.Image = imagenTituloActual

        ' Colores del formulario
        coloresActual.ColorearFormulario(Me)

        ' Tamamño del formulario
        Dim ancho As Double = 1024
        Dim alto As Double = 768
        Dim flagMaximizar As Boolean = True

        ' ancho and alto start at 1024 by 768 and are passed to ObtenerDimensiones before the form
        ' is resized to them.
        redimensionarActual.ObtenerDimensiones(ancho, alto)
        redimensionarActual.CambiarTamaño(Me, Me.Width, Me.Height, ancho, alto, flagMaximizar)

        ' Posición y tamaño de controles
        PathLabel.Left = PathTextBox.Left - PathLabel.Width - 6
        ' Places the label 6 pixels left of the path box and centres it vertically; integer
        ' division keeps Top a whole pixel.
        PathLabel.Top = PathTextBox.Top + (PathTextBox.Height - PathLabel.Height) \ 2


    End Sub

#Region "Botón Seleccionar Libmod"

    ''' <summary>
    ''' Rebuilds the grid and summary from the file in PathTextBox; any exception clears both and
    ''' shows the message instead.
    ''' </summary>
    Private Sub CargarAvisos()

        Try

            Dim error_ As String = ""
            Dim fechaMasAntigua As Date
            Dim fechaMasReciente As Date
            avisos = Sinli.LectorLibmodV01.Leer(PathTextBox.Text, error_, fechaMasAntigua, fechaMasReciente)

            ' Limpieza anterior
            NoticesGrid.Rows.Clear()

            ' Loaded once per read so every notice is matched against the same snapshot of the
            ' products table.
            Dim isbnPosiblesCodigos = ObtenerIsbnConPosiblesCodigos()
            ' Records cleaned ISBNs already seen in this file, so only the second and later
            ' notices with the same key are marked as duplicates.
            Dim isbns = New Dictionary(Of String, Boolean)(StringComparer.OrdinalIgnoreCase)

            ' Estados. Banderas
            Dim cancelaciones = 0
            Dim nuevosSinCodigo = 0
            Dim nuevosConPosiblesCodigos = 0
            Dim duplicadosConIsbnRepetido = 0

            For Each aviso In avisos

                Dim isbn = LimpiarIsbn(aviso.Isbn)
                Dim posiblesCodigos As List(Of CatalogEntry) = New List(Of CatalogEntry)
                If isbn.Length > 0 Then
                    If isbnPosiblesCodigos.ContainsKey(isbn) Then
                        posiblesCodigos = isbnPosiblesCodigos(isbn)
                    End If
                End If

                Dim estadoAviso As String

                ' The order of checks sets priority: a repeated ISBN wins even if it matches
                ' products, then no match, then several matches, and exactly one match counts as a
                ' cancellation. A blank cleaned ISBN is never a duplicate and, having no
                ' candidates, falls into the no-code case.
                If isbns.ContainsKey(isbn) AndAlso isbn.Length > 0 Then
                    estadoAviso = "Duplicado con ISBN repetido"
                    duplicadosConIsbnRepetido += 1
                ElseIf posiblesCodigos.Count = 0 Then
                    estadoAviso = "Nuevo sin código ni posibles"
                    nuevosSinCodigo += 1
                ElseIf posiblesCodigos.Count > 1 Then
                    estadoAviso = "Nuevo con ISBN erróneo"
                    nuevosConPosiblesCodigos += 1
                Else
                    ' Cancelación
                    estadoAviso = "Cancelación"
                    cancelaciones += 1
                End If

                ' Incorporación de Isbn Truncado
                If isbn.Length > 0 Then
                    isbns(isbn) = True
                End If

                Dim codigo = ""
                Dim nombre = ""
                If posiblesCodigos.Count = 1 Then
                    codigo = posiblesCodigos.Item(0).Code
                    nombre = posiblesCodigos.Item(0).Title
                ElseIf posiblesCodigos.Count > 1 Then
                    ' With several candidates no single title can be chosen, so the code column
                    ' shows only the count, e.g. "3 códigos".
                    codigo = posiblesCodigos.Count.ToString() & " códigos"
                End If

                ' The raw ISBN from the notice is shown, not the cleaned key used for matching.
                NoticesGrid.Rows.Add(estadoAviso, aviso.Isbn, aviso.FechaModificacion.ToString("dd/MM/yyyy"), codigo, nombre)

            Next

            ' Formato
            SummaryLabel.Text = avisos.Count.ToString() & " registros." & vbCrLf & "Cancelaciones: " &
                cancelaciones.ToString() & "." & vbCrLf & "Sin Código: " &
                nuevosSinCodigo.ToString() & "." & vbCrLf & "Posibles nuevos: " &
                nuevosConPosiblesCodigos.ToString() & "." & vbCrLf & "Duplicados y con ISBN repetido: " &
                duplicadosConIsbnRepetido.ToString() & "." & vbCrLf & "Fechas: " &
                fechaMasAntigua.ToString("dd/MM/yyyy") & " a " &
                fechaMasReciente.ToString("dd/MM/yyyy") & "." & vbCrLf &
                error_ & vbCrLf

        Catch ex As Exception

            ' Resetting to an empty list keeps a failed read from leaving the previous file's
            ' notices in avisos.
            avisos = New List(Of Sinli.AvisoCambioLibro)
            NoticesGrid.Rows.Clear()
            SummaryLabel.Text = ""

            Dim result = MessageBox.Show(Me, ex.Message, "Leer Libmod", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Maps each cleaned ISBN to the products that carry it. A product is indexed under up to three
    ''' columns, and the same CatalogEntry instance is shared among those keys.
    ''' </summary>
    Private Function ObtenerIsbnConPosiblesCodigos() As Dictionary(Of String, List(Of CatalogEntry))

        Dim resultado = New Dictionary(Of String, List(Of CatalogEntry))(StringComparer.OrdinalIgnoreCase)

        Dim drl As DataTableReader
        drl = baseDatosActual.ConsultaBD_DataTableReader("SELECT scli, snombr, isbn, [isbn libmod], [isbn libmod corto] FROM productos")
        Do While (drl.Read())

            Dim posibleCodigo = New CatalogEntry With {
                .Code = If(IsDBNull(drl("scli")), "", drl("scli").ToString),
                .Title = If(IsDBNull(drl("snombr")), "", drl("snombr").ToString)
            }

            ' Null or unusable column values clean to an empty string and are skipped inside
            ' AgregarPosibleCodigo.
            AgregarPosibleCodigo(resultado, If(IsDBNull(drl("isbn libmod")), "", drl("isbn libmod").ToString), posibleCodigo)
            AgregarPosibleCodigo(resultado, If(IsDBNull(drl("isbn libmod corto")), "", drl("isbn libmod corto").ToString), posibleCodigo)
            AgregarPosibleCodigo(resultado, If(IsDBNull(drl("isbn")), "", drl("isbn").ToString), posibleCodigo)

        Loop
        drl.Close()

        Return resultado

    End Function

    Private Sub AgregarPosibleCodigo(ByVal resultado As Dictionary(Of String, List(Of CatalogEntry)),
                                     ByVal isbn As String, ByVal posibleCodigo As CatalogEntry)

        Dim isbnTruncado = LimpiarIsbn(isbn)
        If isbnTruncado.Length = 0 Then
            Return
        End If

        ' Entries are de-duplicated by Code, so a product whose Libmod and plain ISBN clean to the
        ' same key is listed once; a list longer than one therefore means different product codes
        ' share the ISBN.
        If Not resultado.ContainsKey(isbnTruncado) Then
            resultado.Add(isbnTruncado, New List(Of CatalogEntry))
        End If

        For Each posible In resultado(isbnTruncado)
            If posible.Code = posibleCodigo.Code Then
                Return
            End If
        Next

        resultado(isbnTruncado).Add(posibleCodigo)

    End Sub

    ''' <summary>
    ''' Normalises an ISBN to a 13-character key, keeping digits and X and returning an empty string
    ''' for any other cleaned length. A 10-character value drops its check character and, like a
    ''' 9-character value, gets the 978 prefix and a new EAN-13 check digit. For example,
    ''' 0-306-40615-2 becomes 030640615, then 978030640615, whose weighted sum is 93, giving check
    ''' digit 7 and the key 9780306406157.
    ''' </summary>
    Private Function LimpiarIsbn(ByVal valor As String) As String

        Dim textoLimpio = New Text.StringBuilder()

        For Each caracter In (If(valor, ""))
            If Char.IsDigit(caracter) Then
                textoLimpio.Append(caracter)
            ElseIf Char.ToUpperInvariant(caracter) = "X"c Then
                textoLimpio.Append("X")
            End If
        Next

        Dim numeroLimpio = textoLimpio.ToString()

        If numeroLimpio.Length = 10 Then
            numeroLimpio = numeroLimpio.Substring(0, 9)
        End If

        If numeroLimpio.Length = 13 Then
            If numeroLimpio.Substring(0, 3) = "978" Then
                Return numeroLimpio
            End If
        End If

        ' Weights alternate 1 and 3 over the twelve leading digits (i from 0 to 11), and the final
        ' Mod 10 turns a remainder of 0 into check digit 0 rather than 10.
        If numeroLimpio.Length = 9 Then
            Dim codeIsbnSinNumeroControl = "978" & numeroLimpio.Substring(0, 9)
            Dim suma = 0
            Dim i = 0
            Do
                suma += (Integer.Parse(codeIsbnSinNumeroControl.Substring(i, 1), System.Globalization.CultureInfo.InvariantCulture) * (If(i Mod 2 = 0, 1, 3)))
                i += 1
            Loop While (i <= 11)
            Dim resto = (10 - (suma Mod 10)) Mod 10

            Return codeIsbnSinNumeroControl & resto.ToString(System.Globalization.CultureInfo.InvariantCulture)

        ElseIf numeroLimpio.Length = 13 Then
            Return numeroLimpio
        End If

        Return ""

    End Function

    ''' <summary>
    ''' Holds the product code and title from one productos row for display and de-duplication.
    ''' </summary>
    Private Class CatalogEntry
        Public Code As String
        Public Title As String
    End Class

#End Region



    ''' <summary>
    ''' Sets the chosen path and reads it at once; cancelling the dialog leaves the current path and
    ''' grid untouched.
    ''' </summary>
    Private Sub BrowseButton_Click(sender As Object, e As EventArgs) Handles BrowseButton.Click

        Using ofd = New OpenFileDialog()

            ofd.Title = "Seleccione el documento Libmod"

            'Filtrar ficheros
            ofd.Filter = "Archivos Libmod (*.xml)|*.xml|Todos los archivos|*.*"

            ' Respuesta
            If ofd.ShowDialog(Me) = DialogResult.OK Then

                ' Acción
                PathTextBox.Text = ofd.FileName
                CargarAvisos()

            End If

        End Using
    End Sub

    ''' <summary>
    ''' Re-reads whatever path is in the text box, which may have been typed or edited by hand.
    ''' </summary>
    Private Sub ReadButton_Click(sender As Object, e As EventArgs) Handles ReadButton.Click
        CargarAvisos()
    End Sub

    Private Sub CloseButton_Click(sender As Object, e As EventArgs) Handles CloseButton.Click

    End Sub
End Class
