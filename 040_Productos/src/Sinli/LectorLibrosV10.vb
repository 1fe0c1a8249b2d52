' Turns a fixed-width text file of book records into a list of LibroSinli objects. Leer reads
' every line and checks the first two records by length and by a four-character code at offset 16.
' It takes the supplier code from the header, then hands each accepted middle line to
' ObtenerLibroSinli. That method cuts fields out with ObtenerCampo and converts the price and rate
' fields with ObtenerPvp.
Imports System.IO

Namespace Sinli
    Public Class LectorLibrosV10

        Private Const posicionTipoRegistro As Integer = 117 'Será siempre 2
        Private Const posicionIva As Integer = 42 '1 Exento | 4 general
        ''' <summary>
        ''' Same length as the book records that Leer accepts.
        ''' </summary>
        Private Const tamañoFichero As Integer = 3718

        ''' <summary>
        ''' Returns only if at least one book is read; every other outcome throws. proveedor is
        ''' assigned only after both leading records pass their checks.
        ''' </summary>
        Public Shared Function Leer(ruta As String, ByRef proveedor As String) As List(Of LibroSinli)

            'Abrimos el fichero de texto y leemos las lineas
            If String.IsNullOrWhiteSpace(ruta) OrElse Not File.Exists(ruta) Then Throw New FileNotFoundException("El fichero de datos no existe.", ruta)

            Dim lineas As List(Of String) = New List(Of String)

            ' A byte order mark, if present, overrides the ISO-8859-1 encoding.
            Using sr As StreamReader = New StreamReader(ruta, System.Text.Encoding.GetEncoding("ISO-8859-1"), True)

                While (Not sr.EndOfStream)
                    lineas.Add(sr.ReadLine)
                End While

            End Using

            'Verificaciones iniciales.
            If lineas.Count < 3 Then Throw New InvalidDataException("Datos no válidos. se esperan 3 registros almenos.")

            Dim registroZero As String = lineas.Item(0)
            ' OrElse short-circuits, so Substring runs only on a line already known to be 20
            ' characters long.
            If registroZero.Length <> 20 OrElse registroZero.Substring(16, 4) <> "1100" Then Throw New InvalidDataException("Datos no válidos. Se esperaba 110.")

            Dim registroCabecera As String = lineas.Item(1)
            If registroCabecera.Length <> 180 OrElse registroCabecera.Substring(16, 4) <> "3000" Then Throw New InvalidDataException("Datos no válidos. Se esperaba 001.")

            ' Characters 21 to 24 of the header, trimmed.
            proveedor = registroCabecera.Substring(21, 4).Trim

            Dim resultado As List(Of LibroSinli) = New List(Of LibroSinli)

            ' The last two lines are never read as books. With exactly 3 lines the loop runs from
            ' 2 to 0 and does nothing, so the count check below throws.
            For i As Integer = 2 To lineas.Count - 3
                Dim registroDatos As String = lineas.Item(i)
                If registroDatos.Length = 3631 Then
                    Continue For
                ElseIf registroDatos.Length = 3718 Then
                    ' i + 1 turns the zero-based index into a one-based line number for error
                    ' messages.
                    resultado.Add(ObtenerLibroSinli(registroDatos, i + 1))
                Else
                    Throw New InvalidDataException("El libro en la linea " & (i + 1) & ". Longitud:" & registroDatos.Length & ". Se esperaba registros longitud " & 3718 & ".")
                End If
            Next

            If resultado.Count = 0 Then Throw New InvalidDataException("No hay datos detectados. Se esperaba almenos un libro.")

            Return resultado

        End Function

        ''' <summary>
        ''' Offsets are zero-based and fixed. The furthest field ends at 2992, which a
        ''' 3718-character record always covers.
        ''' </summary>
        Private Shared Function ObtenerLibroSinli(registro As String, linea As Integer) As LibroSinli
            Dim libro As LibroSinli = New LibroSinli()
            libro.NumeroLinea = linea
            libro.Ean = ObtenerCampo(registro, 2, 13)
            libro.Isbn = ObtenerCampo(registro, 18, 13)
            libro.Referencia = ObtenerCampo(registro, 33, 13)
            libro.Titulo = ObtenerCampo(registro, 48, 150)
            libro.Subtitulo = ObtenerCampo(registro, 198, 150)
            libro.Autores = ObtenerCampo(registro, 348, 170)
            libro.Editorial = ObtenerCampo(registro, 518, 20)
            libro.Encuadernacion = ObtenerCampo(registro, 538, 20)
            libro.Lengua = ObtenerCampo(registro, 558, 3)
            libro.FechaPublicacion = ObtenerCampo(registro, 611, 8)
            libro.NumeroPaginas = ObtenerCampo(registro, 619, 10)
            libro.Materia = ObtenerCampo(registro, 717, 15)
            libro.EstadoCatalogo = ObtenerCampo(registro, 908, 2)
            libro.PvpSinIva = ObtenerPvp(ObtenerCampo(registro, 1136, 8))
            libro.PvpConIva = ObtenerPvp(ObtenerCampo(registro, 1144, 8))
            ' The rate goes through ObtenerPvp as well, so it is also divided by 100.
            libro.PorcentajeIva = ObtenerPvp(ObtenerCampo(registro, 1158, 6))
            libro.TipoPrecio = ObtenerCampo(registro, 1211, 2)
            libro.Sinopsis = ObtenerCampo(registro, 1792, 1200)

            ' Checked only after all fields are cut. Either Ean or Isbn is enough.
            If libro.Ean.Length = 0 AndAlso libro.Isbn.Length = 0 Then
                Throw New InvalidDataException("El libro en la linea " & linea.ToString & " no tiene ni ean ni isbn.")
            End If
            If libro.Titulo.Length = 0 Then
                Throw New InvalidDataException("El libro en la linea " & linea.ToString & " no tiene titulo.")
            End If
            Return libro
        End Function

        Private Shared Function ObtenerCampo(registro As String, inicio As Integer, longitud As Integer) As String
            ' Trim strips the padding, so an all-blank field becomes an empty string.
            Return registro.Substring(inicio, longitud).Trim
        End Function

        Private Shared Function ObtenerPvp(texto As String) As Decimal?
            ' Blank or unparsable text gives Nothing rather than zero.
            If texto.Length = 0 Then Return Nothing
            Dim total As Decimal
            If Not Decimal.TryParse(texto, Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, total) Then Return Nothing
            ' For example, "00001250" parses to 1250 and becomes 12.50.
            Dim returnValue As Decimal = Decimal.Divide(total, 100) 'Viene en formato numérico, dos últimos dígitos son decimales.
            Return returnValue
        End Function

    End Class

End Namespace
