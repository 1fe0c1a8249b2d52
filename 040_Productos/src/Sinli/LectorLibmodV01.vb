' Reads a fixed-width Latin-1 file of modified-book notices: an "LMP" header, an "LIH1" header
' with the sender and a date range, then one "LMPL" line per book. Leer loads all lines, validates
' both headers, returns the sender and dates through its ByRef arguments, and builds one
' AvisoCambioLibro per detail line. Any malformed line, or any yyyyMMdd date that ParsearFecha
' rejects, stops the whole read with InvalidDataException.
Imports System.Globalization

Namespace Sinli
Public Class LectorLibmodV01
    Private Const TamanyoLinea As Integer = 117
    Private Const TamanyoCabecera As Integer = 57
    Private Const TamanyoParteFija As Integer = 26

    Public Shared Function Leer(ruta As String, ByRef emisor As String, ByRef fechaInicio As Date, ByRef fechaFin As Date) As List(Of AvisoCambioLibro)
        If String.IsNullOrWhiteSpace(ruta) OrElse Not IO.File.Exists(ruta) Then
            Throw New IO.FileNotFoundException("El archivo de los libros modificados no existe.", ruta)
        End If

        Dim lineas As New List(Of String)
        ' Code page 28591 is ISO-8859-1; the third argument evaluates to True, so a byte order
        ' mark, if present, overrides that encoding.
        Using sr As New IO.StreamReader(ruta, System.Text.Encoding.GetEncoding(28591), 1 <> 0)
            While Not sr.EndOfStream
                lineas.Add(sr.ReadLine())
            End While
        End Using

        If lineas.Count < 2 Then
            Throw New IO.InvalidDataException("El fichero es demasiado corto.")
        End If

        Dim precabecera As String = lineas(0)
        ' The date in columns 49-56 is matched only by shape and never parsed, so a month such as
        ' 19 passes.
        If precabecera.Length <> TamanyoCabecera OrElse precabecera.Substring(0, 3) <> "LMP" OrElse Not precabecera.Substring(49, 8) Like "20[0-9][0-9][0-1][0-9][0-3][0-9]" Then
            Throw New IO.InvalidDataException("La primera línea del fichero no es una cabecera válida.")
        End If

        Dim cabecera As String = lineas(1)
        ' The second header is 58 characters: the sender is in columns 12-41, and the dates are in
        ' 42-49 and 50-57.
        If cabecera.Length <> TamanyoCabecera + 1 OrElse cabecera.Substring(0, 4) <> "LIH1" Then
            Throw New IO.InvalidDataException("La segunda línea del fichero no es una cabecera válida.")
        End If

        emisor = cabecera.Substring(12, 30).Trim()
        fechaInicio = ParsearFecha(cabecera.Substring(42, 8), "inicio de creación")
        fechaFin = ParsearFecha(cabecera.Substring(50, 8), "fin de creación")

        If fechaFin < fechaInicio Then
            Throw New IO.InvalidDataException("El fichero es inválido: La fecha de inicio es mayor a la fecha de fin.")
        End If

        Dim libros As New List(Of AvisoCambioLibro)

        ' Index 2 is the third physical line; error messages and NumeroLinea add one to report
        ' 1-based line numbers.
        For numeroLinea As Integer = 2 To lineas.Count - 1
            Dim linea As String = lineas(numeroLinea)
            ' Only truly empty lines are skipped; a line of spaces fails the length check below.
            If linea.Length = 0 Then
                Continue For ' saltar lineas vacias
            End If
            If linea.Length <> TamanyoLinea OrElse linea.Substring(0, 4) <> "LMPL" Then
                Throw New IO.InvalidDataException("Línea " & (numeroLinea + 1).ToString() & ": No es una línea de libro modificado válida.")
            End If

            Dim isbn As String = linea.Substring(12, 13).Trim()
            If isbn.Length = 0 Then
                Throw New IO.InvalidDataException("Línea " & (numeroLinea + 1).ToString() & ": El campo ISBN está vacío.")
            End If

            libros.Add(New AvisoCambioLibro() With
                {
                    .Isbn = isbn,
                    .FechaModificacion = ParsearFecha(linea.Substring(4, 8), "libro modificado"),
                    .NumeroLinea = numeroLinea + 1
                })
        Next numeroLinea

        Return libros
    End Function

    Private Shared Function ParsearFecha(campo As String, tipo As String) As Date
        Dim resultado As Date
        ' Unlike the header's Like check, this rejects impossible calendar dates such as 30
        ' February.
        If Not Date.TryParseExact(campo, "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, resultado) Then
            Throw New IO.InvalidDataException("La fecha " & tipo & " '" & campo & "' no es válida.")
        End If
        Return resultado
    End Function
End Class
End Namespace
