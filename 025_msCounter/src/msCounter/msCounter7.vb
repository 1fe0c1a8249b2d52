' Checks a first string against a reference string by deriving a character sequence from digits in
' the first and comparing it with characters cut from the reference. Each class slices fixed
' positions out of its inputs and reduces a digit string plus two numbers to one step value with
' repeated digit sums. It then samples the digit string, repeated three times, at multiples of
' that step. msDisplayOne passes only if its own comparison and the msCounter and msFileData
' checks on the same pair of strings all succeed. The helpers are duplicated per class and share
' no state.
Namespace msCounter
Public Class msCounter
    Public Function Comprobacion(ByVal cadena As String, ByVal cadenaR As String) As Boolean
        Dim i_contador, i_suma As Integer
        Dim resultado As Boolean = True


        ' The counter is taken from the last two characters and the sum from characters 3 to 8;
        ' both convert implicitly, so non-numeric text there throws.
        i_contador = Right(cadena, 2)
        i_suma = Right(Left(cadena, 8), 6)
        cadena = Mid(cadena, 10, 10)
        ' The reference is rebuilt from characters 36-39 followed by characters 6-9.
        cadenaR = mid(cadenaR,36,4) & mid(cadenaR,6,4)

        cadena = comaNumerico(cadena, i_contador, i_suma)

        If cadena <> cadenaR Then
            resultado = False
        End If

        Return resultado

    End Function
    Private Function comaNumerico(ByVal t As String, ByVal contador As Integer, ByVal suma As Integer) As String
        Dim x As Integer
        ' Example: a digit root of 7 for t, contador 12 and suma 345 give 364, which reduces to 4
        ' (3+6+4=13, then 1+3).
        x = reducenum(t) + contador + suma
        If x > 9 Then
            x = reducenum(CStr(x))
        End If
        Return multiplicanum(t, x)
    End Function
    Private Function reducenum(ByVal t As String) As Integer
        Dim cont As Integer = 0
        Dim a As Integer
        For a = 1 To Len(t)
            ' Each character is added through implicit numeric conversion, so any non-digit
            ' throws.
            cont = cont + Mid(t, a, 1)
        Next a
        t = CStr(cont)
        Do While Len(t) > 1
            cont = 0
            For a = 1 To Len(t)
                cont = cont + Mid(t, a, 1)
            Next a
            t = CStr(cont)
        Loop
        ' Summing repeats until one digit remains, so a zero result (empty or all-zero input)
        ' becomes 5 and the returned value is always 1 to 9.
        If CDbl(t) = 0 Then
            t = CStr(CDbl(t) + 5)
        End If
        If CDbl(t) = 10 Then
            t = CStr(CDbl(t) + 20)
        End If
        Return CInt(t)
    End Function
    Private Function multiplicanum(ByVal t As String, ByVal cont As Integer) As String
        Dim x As Integer
        Dim cadena As String = ""
        If Len(t) >= 1 Then
            Dim d As String = ""
            ' Tripling the digits lets positions up to three times the original length be read.
            For x = 1 To 3
                d = d & t
            Next
            t = d
            For x = 1 To 10
                Dim a As Integer
                ' Example: t "0123456789" and cont 2 read positions 2, 4 … 20 and return
                ' "1357913579"; positions past the tripled length yield empty text and shorten the
                ' result.
                a = cont * x
                cadena = cadena & Mid(t, a, 1)
            Next
        End If

        Return cadena
    End Function

End Class
Public Class msDisplayOne
    Public Function Comprobacion(ByVal cadena As String, ByVal cadenaR As String) As Boolean
        Dim i_contador As Integer
        Dim cadenaT As String
        Dim cadenaRT As String
        Dim resultado As Boolean = True

        ' The counter comes from characters 39-40, the digits from 42-49 and the sum from the last
        ' 16 characters.
        i_contador = Right(Left(cadena, 40), 2)

        cadenaT = Mid(cadena, 42, 8)
        cadenaT = comaNumerico(cadenaT, Right(cadena, 16), i_contador)

        cadenaRT = Mid(cadenaR, 26, 16)

        Dim c_2 As New msCounter
        Dim c_3 As New msFileData
        ' And, unlike AndAlso, runs all three checks even after one fails.
        resultado = (cadenaT = cadenaRT) And c_2.Comprobacion(cadena, cadenaR) And c_3.Comprobacion(cadena, cadenaR)

        Return resultado
    End Function

    Private Function comaNumerico(ByVal t As String, ByVal contador As Integer, ByVal suma As Integer) As String
        Dim x As Integer
        x = reducenum(t) + contador + suma
        If x > 9 Then
            x = reducenum(CStr(x))
        End If
        Return multiplicanum(t, x)
    End Function
    ''' <summary>
    ''' Uses the same digit-root rule as msCounter, including the mapping of zero to 5.
    ''' </summary>
    Private Function reducenum(ByVal t As String) As Integer
        Dim cont As Integer = 0
        Dim a As Integer
        For a = 1 To Len(t)
            cont = cont + Mid(t, a, 1)
        Next a
        t = CStr(cont)
        Do While Len(t) > 1
            cont = 0
            For a = 1 To Len(t)
                cont = cont + Mid(t, a, 1)
            Next a
            t = CStr(cont)
        Loop
        If CDbl(t) = 0 Then
            t = CStr(CDbl(t) + 5)
        End If
        If CDbl(t) = 10 Then
            t = CStr(CDbl(t) + 20)
        End If
        Return CInt(t)
    End Function
    Private Function multiplicanum(ByVal t As String, ByVal cont As Integer) As String
        Dim x As Integer
        Dim cadena As String = ""
        If Len(t) >= 1 Then
            Dim d As String = ""
            For x = 1 To 3
                d = d & t
            Next
            t = d
            For x = 1 To 10
                Dim a As Integer
                a = cont * x
                cadena = cadena & Mid(t, a, 1)
            Next
        End If

        Return cadena
    End Function

End Class

End Namespace
