''' <summary>
''' Turns a decimal amount into Spanish words. Enletras splits the amount into its whole part and
''' two-digit cents. It has Letras spell the whole part and then appends the cents as a fixed "CON
''' nn/100 SOLES" suffix. Letras recurses: it returns fixed words for base numbers and builds larger
''' ones from a spelled leading part and a spelled remainder.
''' </summary>
Public Class Conversion

    Private Const MILLON As Integer = 1000000
    Private Const BILLON As Long = 1000000000000

    Public Shared Function Enletras(ByVal num As Decimal) As String
        Dim v_num_temporal As Long = Convert.ToInt64(System.Math.Truncate(num))
        ' The cents come from the fractional part times 100, and Convert.ToInt32 rounds any
        ' leftover half to even. For example, 1250.75 gives a whole part of 1250 and dec of 75, so
        ' the result is "MIL DOSCIENTOS CINCUENTA CON 75/100 SOLES".
        Dim dec As Integer = Convert.ToInt32(System.Math.Round(((num - v_num_temporal) * 100), 2))

        Dim res_decimal As String
        If dec > 0 Then
            res_decimal = String.Format("CON {0:00}/100 SOLES", dec)
        Else
            res_decimal = "CON 00/100 SOLES"
        End If

        Return Letras(v_num_temporal) & " " & res_decimal
    End Function

    ''' <summary>
    ''' Takes a Decimal, so the Long from Enletras widens implicitly. The value is truncated first,
    ''' so any fraction is dropped before matching.
    ''' </summary>
    Private Shared Function Letras(num As Decimal) As String
        num = System.Math.Truncate(num)
        Dim res As String
        If num = 0 Then
            res = "CERO"
        ElseIf num = 1 Then
            res = "UNO"
        ElseIf num = 2 Then
            res = "DOS"
        ElseIf num = 3 Then
            res = "TRES"
        ElseIf num = 4 Then
            res = "CUATRO"
        ElseIf num = 5 Then
            res = "CINCO"
        ElseIf num = 6 Then
            res = "SEIS"
        ElseIf num = 7 Then
            res = "SIETE"
        ElseIf num = 8 Then
            res = "OCHO"
        ElseIf num = 9 Then
            res = "NUEVE"
        ElseIf num = 10 Then
            res = "DIEZ"
        ElseIf num = 11 Then
            res = "ONCE"
        ElseIf num = 12 Then
            res = "DOCE"
        ElseIf num = 13 Then
            res = "TRECE"
        ElseIf num = 14 Then
            res = "CATORCE"
        ElseIf num = 15 Then
            res = "QUINCE"
        ElseIf num < 20 Then

            ' Covers 16 to 19, for example 17 becomes "DIECI" + "SIETE".
            res = "DIECI" + Letras(num - 10)
        ElseIf num = 20 Then
            res = "VEINTE"
        ElseIf num < 30 Then

            ' Covers 21 to 29, for example 21 becomes "VEINTIUNO".
            res = "VEINTI" + Letras(num - 20)
        ElseIf num = 30 Then
            res = "TREINTA"
        ElseIf num = 40 Then
            res = "CUARENTA"
        ElseIf num = 50 Then
            res = "CINCUENTA"
        ElseIf num = 60 Then
            res = "SESENTA"
        ElseIf num = 70 Then
            res = "SETENTA"
        ElseIf num = 80 Then
            res = "OCHENTA"
        ElseIf num = 90 Then
            res = "NOVENTA"
        ElseIf num < 100 Then
            ' Covers tens with units, for example 47 becomes Letras(40) & " Y " & Letras(7), which
            ' is "CUARENTA Y SIETE".
            res = Letras(System.Math.Truncate(num / 10) * 10) & " Y " & Letras(num Mod 10)
        ElseIf num = 100 Then
            res = "CIEN"
        ElseIf num < 200 Then
            res = "CIENTO " & Letras(num - 100)
        ElseIf (num = 200) OrElse (num = 300) OrElse (num = 400) OrElse (num = 600) OrElse (num = 800) Then
            ' Prefixes the digit word, for example 200 becomes "DOS" & "CIENTOS".
            res = Letras(System.Math.Truncate(num / 100)) & "CIENTOS"
        ElseIf num = 500 Then
            res = "QUINIENTOS"
        ElseIf num = 700 Then
            res = "SETECIENTOS"
        ElseIf num = 900 Then
            res = "NOVECIENTOS"
        ElseIf num < 1000 Then

            ' Splits into hundreds and remainder, for example 345 becomes "TRESCIENTOS CUARENTA Y
            ' CINCO".
            res = Letras(System.Math.Truncate(num / 100) * 100) & " " & Letras(num Mod 100)
        ElseIf num = 1000 Then
            res = "MIL"
        ElseIf num < 2000 Then

            res = "MIL " & Letras(num Mod 1000)
        ElseIf num < MILLON Then
            res = Letras(System.Math.Truncate(num / 1000)) & " MIL"
            ' The remainder is added only when it is nonzero, so 3000 gives "TRES MIL" and never
            ' ends in "CERO".
            If (num Mod 1000) > 0 Then
                res = res & " " & Letras(num Mod 1000)
            End If
        ElseIf num = MILLON Then
            res = "UN MILLON"
        ElseIf num < 2000000 Then
            res = "UN MILLON " & Letras(num Mod MILLON)
        ElseIf num < BILLON Then
            res = Letras(System.Math.Truncate(num / MILLON)) & " MILLONES"
            ' This subtraction equals num Mod MILLON. A zero remainder is skipped, as with
            ' thousands.
            If (num - System.Math.Truncate(num / MILLON) * MILLON) > 0 Then
                res = res & " " & Letras(num - System.Math.Truncate(num / MILLON) * MILLON)
            End If
        ElseIf num = BILLON Then
            res = "UN BILLON"
        ElseIf num < 2000000000000 Then
            res = "UN BILLON " & Letras(num - System.Math.Truncate(num / BILLON) * BILLON)
        Else
            ' Covers two billon and above; the count of billones is itself spelled through the
            ' same recursion.
            res = Letras(System.Math.Truncate(num / BILLON)) & " BILLONES"
            If (num - System.Math.Truncate(num / BILLON) * BILLON) > 0 Then
                res = res & " " & Letras(num - System.Math.Truncate(num / BILLON) * BILLON)
            End If
        End If
        Return res
    End Function

End Class
