' Filters single keystrokes for numeric text boxes, returning the character to accept or an empty
' character to reject it. textoNumerico is the entry point: with no decimals it uses the
' digit-only check; otherwise it looks at where the culture's decimal separator and the caret sit,
' then delegates to ComprobarSoloNumerosDecimales, which may rewrite the box's text and caret. The
' box is late-bound, so it must expose text and SelectionStart.
Option Explicit On
Imports System.Threading

Public Class Comprobaciones

    Public Function textoSoloNumeros(tecla As Char) As Char
        'COMPRUEBA QUE LO INTRODUCIDO SEA UN NUMERO'
        If Char.IsNumber(tecla) Then
            Return tecla
        ElseIf Char.IsControl(tecla) Then
            Return tecla
        Else
            Return Nothing
        End If

    End Function
    Public Function ComprobarSoloNumerosDecimales(tecla As Char, cadena As Object) As Char
        'COMPRUEBA QUE LO INTRODUCIDO SEA UN NUMERO'
        Dim salida As Char = ""
        ' A typed dot or comma is returned as the current culture's separator, so either key works
        ' whatever the locale.
        Dim sep As String = Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator
        If Char.IsNumber(tecla) Then
            Return tecla
        ElseIf Char.IsControl(tecla) Then
            Return tecla
        Else
            If Asc(tecla) = 46 Or Asc(tecla) = 44 Then
                If cadena.text.length > 0 Then
                    If InStr(cadena.text, sep) = 0 Then
                        Dim a As Integer = cadena.SelectionStart
                        ' Caret at the start: with text "5" and separator ",", the text becomes
                        ' "05" with the caret at 1, so inserting "," gives "0,5".
                        If a = 0 Then
                            cadena.text = "0" & cadena.text
                            cadena.SelectionStart = 1
                        End If
                        Return sep
                    End If
                Else
                    ' An empty box becomes "0" with the caret after it, so the separator follows a
                    ' leading zero.
                    cadena.text = "0"
                    cadena.SelectionStart = 1
                    Return sep
                End If
            End If
            Return salida
        End If

    End Function
    Public Function textoNumerico(tecla As Char, cadena As Object, Optional numdecimales As Integer = 0) As Char
        Dim salida As Char = ""
        Dim ide As Integer = cadena.SelectionStart
        Dim sep As String = Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator

        If numdecimales = 0 Then
            salida = textoSoloNumeros(tecla)
        Else
            If InStr(cadena.text, sep) = 0 Then
                If Asc(tecla) = 46 Or Asc(tecla) = 44 Then
                    ' The separator is allowed only if at most numdecimales characters would
                    ' follow it; text "1234" with the caret at 1 and two decimals leaves 3, so it
                    ' is rejected.
                    If cadena.text.length - ide <= numdecimales Then
                        salida = ComprobarSoloNumerosDecimales(tecla, cadena)
                    End If
                Else
                    salida = ComprobarSoloNumerosDecimales(tecla, cadena)
                End If
            Else
                If Asc(tecla) = 46 Or Asc(tecla) = 44 Then
                    salida = Nothing
                Else
                    ' InStr is 1-based, so a caret below that result lies in the integer part.
                    If ide < InStr(cadena.text, sep) Then
                        salida = textoSoloNumeros(tecla)
                    Else
                        If Char.IsControl(tecla) Then
                            salida = tecla
                        Else
                            Dim cad() As String = Split(cadena.text, sep)
                            ' cad(1) holds the digits after the separator; once it reaches
                            ' numdecimales, further digits are rejected.
                            Dim lon As Integer = cad(1).Length
                            If lon < numdecimales Then
                                salida = ComprobarSoloNumerosDecimales(tecla, cadena)
                            End If
                        End If
                    End If
                End If
            End If

        End If

        Return salida
    End Function
    Public Function textoNumericoDosDecimales(tecla As Char, cadena As Object) As Char

        Return textoNumerico(tecla, cadena, 2)
    End Function
End Class
