' Validates a code against a reference string: the code's last five characters give two numbers,
' which are added to the digit sum of the rest of the code to choose characters from that rest,
' and the result must equal the reference reordered.
Namespace msCounter
Public Class msFileData

  Public Function Comprobacion(ByVal cadena As String, ByVal cadenaR As String) As Boolean
    ' The last three characters give n, and the two before them give iMes.
    Dim n As Integer = Right(cadena, 3)
    Dim a1 As Integer = Len(cadena)
    Dim iMes As Integer = Right(Left(cadena, a1 - 3), 2)
    cadena = Mid(cadena, 1, a1 - 5)
    Dim a As String = cadenaR
    ' The reference is reordered as its last three characters followed by its first two.
    cadenaR = Mid(a, Len(a) - 2) & Mid(a, 1, 2)
    cadena = Codificar(cadena, n, iMes)
    Return cadena = cadenaR
  End Function

  Private Function Codificar(ByVal sCadena As String, ByVal iMes As Integer, ByVal iMas As Integer) As String
    Dim iJunto As Integer = SumaDigitos(sCadena) + iMes + iMas
    If iJunto > 64999 Then
      iJunto = SumaDigitos(iJunto)
    End If
    Return ExtraerCaracteres(sCadena, iJunto)
  End Function
  Private Function SumaDigitos(ByVal sCadena As String) As Integer
    Dim Suma As Integer = 0, i As Integer
    For i = 1 To Len(sCadena)
      Suma += Mid(sCadena, i, 1)
    Next
    sCadena = Suma
    ' Reduces the digit sum to a single digit, e.g. 47 gives 11, then 2.
    Do While sCadena.Length > 1
      Dim Suma2 As Integer = 0, i2 As Integer
      For i2 = 1 To Len(sCadena)
        Suma2 += Mid(sCadena, i2, 1)
      Next
      sCadena = Suma2
    Loop
    ' Maps 0 to 5 and 1 to 6, so results run from 2 to 9.
    If sCadena = 0 Then
      sCadena += 5
    End If
    If sCadena = 1 Then
      sCadena += 5
    End If
    Return CInt(sCadena)
  End Function
  Private Function ExtraerCaracteres(ByVal sCadena As String, ByVal iCarac As Integer) As String
    Dim aCadena As String = ""
    If (Len(sCadena) < 1) = False Then
      Dim l As Integer
      Dim ca As String = ""
      For l = 1 To 5
        ca &= sCadena
      Next
      sCadena = ca
      For l = 1 To 30
        Dim lleva3 As Integer = iCarac * l
        ' Takes every iCarac-th character of the fivefold string; Mid returns empty past its end,
        ' so the result can be shorter than 30 characters.
        aCadena &= Mid(sCadena, lleva3, 1)
      Next
    End If
    Return aCadena
  End Function

End Class
End Namespace
