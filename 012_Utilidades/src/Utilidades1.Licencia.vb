' Reads, validates and rewrites this machine's licence records, which live in database rows found
' by the disk and processor identifiers after CampEspe encodes their digits through a character
' table. Descifrar reverses that mapping, and FechaCifrar and pasar_a_Fecha convert dates to and
' from ddmmyy text. GoTo10 drives the checks: ComprobarNum compares the two stored copies of the
' record, ComprobarFechas tests the licence date window and ComprobarNumS a usage counter. Each
' failure calls ModificarCadS, which overwrites both copies and has RegOkWin rewrite a file from
' the database. RegOk, RepararDatosTerminal and ModificarCad write new values through
' cBD.Update_BD_Local.
Imports System.IO
Imports Microsoft.Win32
Imports Encryption

Partial Public Class Utilidades1
    ''' <summary>
    ''' Returns the installation date stored in this machine's row, decoded with Descifrar and
    ''' parsed from ddmmyy text by pasar_a_Fecha.
    ''' </summary>
    Public Function obtenerF_Instalacion() As Date
        ' Used as the result when no row matches, so a machine without a record reports the moment
        ' of the call as its installation date.
        Dim f_inst As Date = Date.Now
        ' The disk and processor values are inserted already encoded by CampEspe, because RegOk
        ' stores them in that encoded form.
        Dim dr_dt As DataTableReader = cBD.ConsultaBD_DataTableReader(StringResources.ReadString(8106) + CampEspe(disco_num, StringResources.ReadString(8193)) + StringResources.ReadString(8206) + CampEspe(proc, StringResources.ReadString(8193)) + StringResources.ReadString(516))
        If dr_dt.Read = True Then
            f_inst = pasar_a_Fecha(Descifrar(dr_dt.Item(StringResources.ReadString(8193)), StringResources.ReadString(8241)))
        End If
        ' Only the first row is read, and the reader is closed before returning whether or not a
        ' row was found.
        dr_dt.Close()
        Return f_inst
    End Function
    ''' <summary>
    ''' Finds the licence start date, and the column read depends on the licence type from
    ''' ObtenerTipoLic.
    ''' </summary>
    Public Function ObtenerFechaInicioLicencia() As Date
        Dim Fecha As Date = Date.Now
        Dim tabla As String = ""
        ' ObtenerTipoLic returns an Integer, and CStr turns it into text so it can match the
        ' resource strings in the Case lines.
        Select Case CStr(ObtenerTipoLic())
            Case StringResources.ReadString(3305)
                ' Two licence types share one start column, and every other type, including the 0
                ' returned when no record exists, falls back to the column in Case Else.
                tabla = StringResources.ReadString(8254)
            Case StringResources.ReadString(4257)
                tabla = StringResources.ReadString(8254)
            Case Else
                tabla = StringResources.ReadString(8193)
        End Select
        ' The chosen column name goes into the query text and is also the name used to read the
        ' item back, so both must stay the same string.
        Dim dr_dt As DataTableReader = cBD.ConsultaBD_DataTableReader(StringResources.ReadString(7183) + tabla + StringResources.ReadString(8267) + CampEspe(disco_num, StringResources.ReadString(8193)) + StringResources.ReadString(8206) + CampEspe(proc, StringResources.ReadString(8193)) + StringResources.ReadString(516))
        If dr_dt.Read = True Then
            ' The stored value is the digit string written by RegOk through
            ' CampEspe(FechaCifrar(...)), so decoding gives ddmmyy.
            Dim String1 As String = dr_dt.Item(tabla)
            String1 = Descifrar(String1, StringResources.ReadString(8241))
            String1 = pasar_a_Fecha(String1)
            ' String1 holds the Date from pasar_a_Fecha as text, and this assignment converts it
            ' back to Date under the current culture settings.
            Fecha = String1
        End If
        dr_dt.Close()
        Return Fecha
    End Function
    ''' <summary>
    ''' Finds the licence expiry date using the same lookup as ObtenerFechaInicioLicencia, but three
    ''' licence types each map to their own column, and any other type uses the fallback column.
    ''' </summary>
    Public Function ObtenerFechaCaducidad() As Date
        Dim Fecha As Date = Date.Now
        Dim tabla As String = ""
        Select Case CStr(ObtenerTipoLic())
            Case StringResources.ReadString(3305)
                tabla = StringResources.ReadString(8328)
            Case StringResources.ReadString(4257)
                tabla = StringResources.ReadString(8341)
            Case StringResources.ReadString(4260)
                tabla = StringResources.ReadString(8354)
            Case Else
                tabla = StringResources.ReadString(8193)
        End Select
        ' The AddDays(180) branch is reached only when the selected resource string is empty, and
        ' it then takes the expiry as 180 days after the start date.
        If tabla <> "" Then
            Dim dr_dt As DataTableReader = cBD.ConsultaBD_DataTableReader(StringResources.ReadString(7183) + tabla + StringResources.ReadString(8267) + CampEspe(disco_num, StringResources.ReadString(8193)) + StringResources.ReadString(8206) + CampEspe(proc, StringResources.ReadString(8193)) + StringResources.ReadString(516))
            If dr_dt.Read = True Then
                Dim String1 As String = dr_dt.Item(tabla)
                String1 = Descifrar(String1, StringResources.ReadString(8241))
                String1 = pasar_a_Fecha(String1)
                Fecha = String1
            End If
            dr_dt.Close()
        Else
            Fecha = ObtenerFechaInicioLicencia.AddDays(180)
        End If


        ' When a column was chosen but no row matched, the result stays at Date.Now from the first
        ' line.
        Return Fecha
    End Function
    ''' <summary>
    ''' Returns the licence type stored for this machine as a single decoded digit, or 0 when there
    ''' is no row or the field is empty.
    ''' </summary>
    Public Function ObtenerTipoLic() As Integer
        Dim TipoLic As Integer = 0
        Dim cadena As String = ""
        Dim Disco As String = CampEspe(disco_num, StringResources.ReadString(8193))
        Dim procesador As String = CampEspe(proc, StringResources.ReadString(8193))
        ' The query fragments 8367 and 8450 differ from the ones the date lookups use, but the key
        ' values are the same CampEspe-encoded identifiers.
        Dim dr_dt As DataTableReader = cBD.ConsultaBD_DataTableReader(StringResources.ReadString(8367) + Disco + StringResources.ReadString(8450) + procesador + StringResources.ReadString(516))
        If dr_dt.Read = True Then
            ' A DBNull field is replaced by 0 before the result is stored as text.
            cadena = IIf(IsDBNull(dr_dt.Item(StringResources.ReadString(8481))), 0, dr_dt.Item(StringResources.ReadString(8481)))
        End If
        dr_dt.Close()
        ' Substring(2, 1) needs at least three characters, and the type sits in the third
        ' character because RegOk builds the number as two characters, the encoded type, then two
        ' more.
        If cadena.Length > 0 Then
            ' Descifrar turns the character into its table position minus one, so a character in
            ' the fifth table position yields "4", and a character absent from the table yields
            ' "-1", which then becomes the Integer result.
            TipoLic = Descifrar(cadena.Substring(2, 1), StringResources.ReadString(8193))
        End If
        Return TipoLic
    End Function
    ''' <summary>
    ''' True when any row exists for the raw, unencoded concatenation of the disk and processor
    ''' identifiers, and nothing else in the row is read.
    ''' </summary>
    Public Function ObtenerEmpeceComo() As Boolean
        Dim Empece As Boolean = False
        Dim EmpSelec As String = disco_num + proc
        Dim dr_dt As DataTableReader = cBD.ConsultaBD_DataTableReader(StringResources.ReadString(8494) + EmpSelec + StringResources.ReadString(516))
        If dr_dt.Read = True Then
            Empece = True
        End If
        dr_dt.Close()
        Return Empece
    End Function
    ''' <summary>
    ''' Returns the current value of the counter column for this machine in the given table, which
    ''' RegOk increments by one on every write.
    ''' </summary>
    Public Function numeroActual(tabla As String) As Integer
        Dim codigo As String = StringResources.ReadString(3305)
        Dim campo As String = ""
        Dim dr_dt As DataTableReader
        ' The column depends on which of the two known table names tabla matches after
        ' upper-casing, and the same tabla also selects CampEspe's encoding table for the key
        ' values.
        Select Case UCase(tabla)
            Case StringResources.ReadString(8241)
                campo = StringResources.ReadString(8683)
            Case StringResources.ReadString(8666)
                campo = StringResources.ReadString(8694)
        End Select
        dr_dt = cBD.ConsultaBD_DataTableReader(StringResources.ReadString(7183) + campo + StringResources.ReadString(8713) + tabla + StringResources.ReadString(5477) + campo + StringResources.ReadString(8730) + CampEspe(disco_num, tabla) + StringResources.ReadString(8743) + campo + StringResources.ReadString(8756) + CampEspe(proc, tabla) + StringResources.ReadString(516))
        If dr_dt.Read = True Then
            ' The first column of the row is taken, so the query text must list the counter column
            ' first.
            codigo = dr_dt.Item(0)
        End If
        dr_dt.Close()
        ' Val keeps only leading numeric text, so a non-numeric stored value gives 0.
        Return Val(codigo)
    End Function
    ''' <summary>
    ''' Formats a date as six characters: two-digit day, two-digit month, then the last two digits
    ''' of the year.
    ''' </summary>
    Private Function FechaCifrar(cadena As Date) As String
        Dim dia As String = cadena.Day
        Dim mes As String = cadena.Month
        ' Right(Year, 2) keeps the last two digits of the year, so the century is not stored.
        Dim ano As String = Right(Year(cadena), 2)
        ' A one-digit day or month gets the ReadString(3305) prefix so both fields stay two
        ' characters wide, and without this pasar_a_Fecha's fixed positions would be misaligned.
        dia = IIf(Len(dia) = 1, StringResources.ReadString(3305) & dia, dia)
        mes = IIf(Len(mes) = 1, StringResources.ReadString(3305) & mes, mes)
        ' For example, day 21 and month 12 in a year ending in 30 give "211230".
        Return dia + mes + ano
    End Function
    ''' <summary>
    ''' Turns the six-character ddmmyy text from FechaCifrar back into a Date, taking the first two
    ''' characters as day, the next two as month and the last two as year.
    ''' </summary>
    Private Function pasar_a_Fecha(cadena As String) As Date
        ' A separator is inserted after the day, leaving the last four characters (month and year)
        ' untouched.
        cadena = Left(cadena, 2) + StringResources.ReadString(8765) + Right(cadena, 4)
        ' A second separator is inserted before the final two characters, so the text is split
        ' into day, month and year parts.
        cadena = Left(cadena, 5) + StringResources.ReadString(8768) + Right(cadena, 2)
        Dim d As Integer = Split(cadena, StringResources.ReadString(8765))(0)
        Dim m As Integer = Split(cadena, StringResources.ReadString(8765))(1)
        Dim y As Integer = Split(cadena, StringResources.ReadString(8765))(2)
        ' Each part is converted to Integer and passed to the Date constructor, which throws for
        ' an out-of-range day or month.
        Dim fecha As New Date(y, m, d)
        Return fecha
    End Function
    ''' <summary>
    ''' Encodes a digit string one character at a time: the digit d becomes the character at
    ''' position d+1 of the substitution table chosen by tabla, so digit 3 becomes the table's
    ''' fourth character.
    ''' </summary>
    Private Function CampEspe(cadena As String, tabla As String) As String
        Dim campo As String = ""
        Dim caracter As Integer
        Dim i As Integer
        ' Empty input, or a tabla that matches neither known name, returns an empty string.
        If Len(cadena) > 0 Then
            Select Case UCase(tabla)
                Case StringResources.ReadString(8241)
                    For i = 0 To Len(cadena) - 1
                        ' Val of a non-digit character is 0, so any such character encodes as the
                        ' table's first character.
                        caracter = Val(Mid(cadena, i + 1, 1).ToString) + 1
                        campo = campo + Mid(StringResources.ReadString(8775), caracter, 1)
                    Next
                Case StringResources.ReadString(8666)
                    For i = 0 To Len(cadena) - 1
                        caracter = Val(Mid(cadena, i + 1, 1).ToString) + 1
                        campo = campo + Mid(StringResources.ReadString(8796), caracter, 1)
                    Next
            End Select
        End If
        Return campo
    End Function
    ''' <summary>
    ''' Reverses CampEspe: each character is replaced by its 1-based position in the chosen table
    ''' minus one, and the digits are joined as text.
    ''' </summary>
    Private Function Descifrar(cadena As String, tabla As String) As String
        Dim campo As String = ""
        Dim c As String
        Dim i As Integer
        If Len(cadena) > 0 Then
            Select Case UCase(tabla)
                Case StringResources.ReadString(8241)
                    For i = 0 To Len(cadena) - 1
                        c = Mid$(cadena, i + 1, 1)
                        ' InStr returns 0 for a character absent from the table, so such a
                        ' character produces "-1" in the output and makes it longer than the
                        ' input.
                        campo = campo & (InStr(1, StringResources.ReadString(8775), c) - 1)
                    Next
                Case StringResources.ReadString(8666)
                    For i = 0 To Len(cadena) - 1
                        c = Mid$(cadena, i + 1, 1)
                        campo = campo & (InStr(1, StringResources.ReadString(8796), c) - 1)
                    Next
            End Select
        End If
        Return campo
    End Function
    ''' <summary>
    ''' Parses a five-character code into a date: characters 3 to 4 and character 5 go through
    ''' pasar_a_Num as base-16 digits, and characters 1 to 2 become the last component.
    ''' </summary>
    Private Function pasar_a_Fecha2(rec As Object) As Date
        ' Input of any other length skips the decoding, and CDate parses this resource string
        ' instead.
        Dim fecha As String = StringResources.ReadString(8817)
        If Len(rec) = 5 Then
            ' For the code "05127", characters 3 to 4 are "12", which pasar_a_Num reads as 2 +
            ' 1×16 = 18.
            fecha = pasar_a_Num(Mid(rec, 3, 1) + Mid(rec, 4, 1))
            fecha = fecha & StringResources.ReadString(8765) & pasar_a_Num(Mid(rec, 5, 1))
            Dim auxi As String = pasar_a_Num(Mid(rec, 1, 1) + Mid(rec, 2, 1))
            ' With "05127" the last component is "05", which gives 5 and then the ReadString(3305)
            ' prefix, because it has only one character.
            If Len(auxi) < 2 Then auxi = StringResources.ReadString(3305) & auxi
            fecha = fecha & StringResources.ReadString(8768) & auxi
        End If
        ' CDate interprets the joined text under the current culture, so the order of the
        ' components depends on that culture's date format.
        Return CDate(fecha)
    End Function
    ''' <summary>
    ''' Public entry point for pasar_a_Fecha2, taking an Object so callers can pass a database item
    ''' directly.
    ''' </summary>
    Public Function ObtenerFecha(cadena As Object) As Date
        Return pasar_a_Fecha2(cadena)
    End Function
    ''' <summary>
    ''' Reads the trimmed, upper-cased text as a base-16 number built from its last two characters,
    ''' such as "12" = 2 + 1×16 = 18.
    ''' </summary>
    Private Function pasar_a_Num(rec As String) As String
        Dim aux1 As String = "0"
        Dim aux2 As String = "0"
        Dim aux3 As String = "0"
        Dim aux4 As String = "0"
        Dim aux5 As String = "0"
        Dim aux6 As String = "0"
        Dim aux7 As String = "0"
        Dim aux8 As String = "0"
        Dim temp As Object
        temp = UCase(Trim(rec))
        Dim temp2 As Integer = Len(temp)
        ' Characters are taken from the right end, aux1 being the last character, and positions
        ' that don't exist keep the default "0".
        aux1 = Mid(temp, temp2, 1)
        temp2 = temp2 - 1
        If temp2 <> 0 Then
            aux2 = Mid(temp, temp2, 1)
            temp2 = temp2 - 1
            If temp2 <> 0 Then
                aux3 = Mid(temp, temp2, 1)
                temp2 = temp2 - 1
                If temp2 <> 0 Then
                    aux4 = Mid(temp, temp2, 1)
                    temp2 = temp2 - 1
                    If temp2 <> 0 Then
                        aux5 = Mid(temp, temp2, 1)
                        temp2 = temp2 - 1
                        If temp2 <> 0 Then
                            aux6 = Mid(temp, temp2, 1)
                            temp2 = temp2 - 1
                            If temp2 <> 0 Then
                                aux7 = Mid(temp, temp2, 1)
                                temp2 = temp2 - 1
                                If temp2 <> 0 Then
                                    aux8 = Mid(temp, temp2, 1)
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
        aux1 = Letra_a_Numero(aux1)
        aux2 = Letra_a_Numero(aux2)
        aux3 = Letra_a_Numero(aux3)
        aux4 = Letra_a_Numero(aux4)
        aux5 = Letra_a_Numero(aux5)
        aux6 = Letra_a_Numero(aux6)
        aux7 = Letra_a_Numero(aux7)
        aux8 = Letra_a_Numero(aux8)
        ' Only the last two characters take part in the result, and the Double sum is returned as
        ' text.
        Return CDbl(aux1) + CDbl(aux2) * 16
    End Function
    ''' <summary>
    ''' Maps one character to its base-16 value as text: six resource letters give 10 to 15, digits
    ''' 1 to 9 pass through unchanged, and anything unmatched gives 0.
    ''' </summary>
    Private Function Letra_a_Numero(num As String) As String
        Dim aux As Object
        Select Case num
            Case StringResources.ReadString(4254)
                aux = 10
            Case StringResources.ReadString(8834)
                aux = 11
            Case StringResources.ReadString(8837)
                aux = 12
            Case StringResources.ReadString(8840)
                aux = 14
            Case StringResources.ReadString(8843)
                aux = 13
            Case StringResources.ReadString(8846)
                aux = 15
            ' This Case compares the String numerically against 1 and 9 through Visual Basic's
            ' implicit conversion.
            Case 1 To 9
                aux = num
            Case StringResources.ReadString(3305)
                aux = StringResources.ReadString(3305)
            Case Else
                aux = 0
        End Select
        Return aux
    End Function
    ''' <summary>
    ''' True when any character has a code above 255, that is, outside the single-byte Latin-1
    ''' range, and an empty string gives False.
    ''' </summary>
    Public Function ContainsUnicode(ByVal inputstr As String) As Boolean
        Dim InputChar() As Char
        Dim intLoop2 As Integer
        InputChar = inputstr.ToCharArray()
        For intLoop2 = 0 To InputChar.Length - 1
            If InputChar(intLoop2) > ChrW(255) Then Return True
        Next
        Return False
    End Function
    ''' <summary>
    ''' Adds to each input character's code the code of one key character and returns the sums as
    ''' characters, wrapping sums above 255 by subtracting 255.
    ''' </summary>
    Public Function Crypt(ByVal Inpu As String, ByVal CKey As String) As String
        Dim Keyin As Integer, m As Double, i As Integer, j As Integer
        Crypt = ""
        Keyin = 4
        ' The first key position is 3^4 = 81, so CKey must have at least 81 characters, or Mid$
        ' returns an empty string and Asc raises an error.
        m = 3 ^ Keyin
        j = Len(Inpu)
        For i = 1 To j
            ' Any character above 255 replaces the whole input with a resource string before it is
            ' read, while the loop count j stays at the original length.
            If ContainsUnicode(Inpu) Then Inpu = StringResources.ReadString(8849)
            Dim lhjs As Double = Asc(Mid$(Inpu, i, 1)) + Asc(Mid$(CKey, m, 1))
            If lhjs < 0 Then lhjs = 0
            If lhjs > 255 Then lhjs = lhjs - 255
            Crypt = Crypt & Chr(lhjs)
            m = m + 1
            ' Once m passes 2^(Keyin+1), Keyin moves through the cycle 4, 1, 0, 6, 3, 5, 2 and m
            ' restarts at 2^Keyin, so key positions run 81, 2, 3, 4, 1, 2, 64, 65 and so on up to
            ' 128.
            If m > 2 ^ (Keyin + 1) Then
                If Keyin = 6 Then
                    Keyin = 3
                ElseIf Keyin = 3 Then
                    Keyin = 5
                ElseIf Keyin = 5 Then
                    Keyin = 2
                ElseIf Keyin = 2 Then
                    Keyin = 4
                ElseIf Keyin = 4 Then
                    Keyin = 1
                ElseIf Keyin = 1 Then
                    Keyin = 0
                ElseIf Keyin = 0 Then
                    Keyin = 6
                End If
                m = 2 ^ Keyin
            End If
        Next i
    End Function
    ''' <summary>
    ''' Derives a four-digit code from NumId and the key rec_aux. Four 4-digit parts are sliced from
    ''' NumId and optionally scaled, the 16-digit result is encrypted five times with Crypt, and
    ''' nivel selects which character codes are combined.
    ''' </summary>
    Public Function Cifras(rec_aux As String, nivel As Integer) As String
        Dim rec, rec_Aux1 As String
        Dim naux2 As String
        ' Aux3 is the 10 characters ending three before the end of NumId, and aux4 is everything
        ' before the last 15 characters minus its first two, so NumId needs at least 17 characters
        ' or Left and Right throw.
        Dim Aux3 As String = Left(Right(NumId, 13), 10)
        Dim aux4 As String = Right(Left(NumId, Len(NumId) - 15), Len(Left(NumId, Len(NumId) - 15)) - 2)
        Dim parte1 As String = Left(NumId, 2) & Left(aux4, 2)
        Dim parte2 As String = Left(Right(NumId, 14), 2) & Right(aux4, 2)
        Dim parte3 As String = Right(Aux3, 4)
        Dim parte4 As String = Right(NumId, 2) & Left(Aux3, 2)
        naux2 = parte1 & parte2 & parte3 & parte4
        ' The last digit of NumId selects a multiplier: 1 to 5 give 5 to 9, and 6 to 8 give 2 to
        ' 4. A last digit of 0 or 9 leaves the parts unscaled.
        If Val(Right(NumId, 1)) = 1 Then
            ' Each product keeps only its first four characters, so "1234"×5 = 6170 stays "6170"
            ' while "2500"×5 = 12500 becomes "1250".
            naux2 = Left(Val(parte1) * 5, 4) & Left(Val(parte2) * 5, 4) & Left(Val(parte3) * 5, 4) & Left(Val(parte4) * 5, 4)
        End If
        If Val(Right(NumId, 1)) = 2 Then
            naux2 = Left(Val(parte1) * 6, 4) & Left(Val(parte2) * 6, 4) & Left(Val(parte3) * 6, 4) & Left(Val(parte4) * 6, 4)
        End If
        If Val(Right(NumId, 1)) = 3 Then
            naux2 = Left(Val(parte1) * 7, 4) & Left(Val(parte2) * 7, 4) & Left(Val(parte3) * 7, 4) & Left(Val(parte4) * 7, 4)
        End If
        If Val(Right(NumId, 1)) = 4 Then
            naux2 = Left(Val(parte1) * 8, 4) & Left(Val(parte2) * 8, 4) & Left(Val(parte3) * 8, 4) & Left(Val(parte4) * 8, 4)
        End If
        If Val(Right(NumId, 1)) = 5 Then
            naux2 = Left(Val(parte1) * 9, 4) & Left(Val(parte2) * 9, 4) & Left(Val(parte3) * 9, 4) & Left(Val(parte4) * 9, 4)
        End If
        If Val(Right(NumId, 1)) = 6 Then
            naux2 = Left(Val(parte1) * 2, 4) & Left(Val(parte2) * 2, 4) & Left(Val(parte3) * 2, 4) & Left(Val(parte4) * 2, 4)
        End If
        If Val(Right(NumId, 1)) = 7 Then
            naux2 = Left(Val(parte1) * 3, 4) & Left(Val(parte2) * 3, 4) & Left(Val(parte3) * 3, 4) & Left(Val(parte4) * 3, 4)
        End If
        If Val(Right(NumId, 1)) = 8 Then
            naux2 = Left(Val(parte1) * 4, 4) & Left(Val(parte2) * 4, 4) & Left(Val(parte3) * 4, 4) & Left(Val(parte4) * 4, 4)
        End If
        rec_Aux1 = ""
        rec_Aux1 = rec_aux
        ' rec is assigned only for a non-empty key, and each of the five Crypt passes uses the
        ' same key.
        If rec_Aux1 <> "" Then rec = Crypt(Crypt(Crypt(Crypt(Crypt(naux2, rec_Aux1), rec_Aux1), rec_Aux1), rec_Aux1), rec_Aux1)
        ' Each level concatenates the character codes of two chosen positions into one number,
        ' does the same for two others, and adds them, so codes 65 and 66 give 6566, codes 67 and
        ' 68 give 6768, and their sum 13334 is cut to "3334" by Right.
        Select Case nivel
            Case 1
                rec = Val(Asc(Left(rec, 1)) & Asc(Mid(rec, 3, 1))) + Val(Asc(Mid(rec, 5, 1)) & Asc(Mid(rec, 7, 1)))
                rec = Right(rec, 4)
            Case 2
                rec = Val(Asc(Right(rec, 1)) & Asc(Mid(rec, 2, 1))) + Val(Asc(Mid(rec, 4, 1)) & Asc(Mid(rec, 6, 1)))
                rec = Right(rec, 4)
            Case 3
                rec = Val(Asc(Mid(rec, 8, 1)) & Asc(Left(rec, 1))) + Val(Asc(Right(rec, 1)) & Asc(Mid(rec, 9, 1)))
                rec = Right(rec, 4)
            Case 4
                rec = Val(Asc(Right(rec, 1)) & Asc(Left(rec, 1))) + Val(Asc(Mid(rec, 10, 1)) & Asc(Mid(rec, 12, 1)))
                rec = Right(rec, 4)
        End Select
        ' Results shorter than four characters are left-padded with resource prefixes of different
        ' lengths, so all four levels return the same width.
        If Len(rec) = 1 Then
            rec = StringResources.ReadString(8854) & rec
        ElseIf Len(rec) = 2 Then
            rec = StringResources.ReadString(8861) & rec
        ElseIf Len(rec) = 3 Then
            rec = StringResources.ReadString(3305) & rec
        End If
        Return rec
    End Function
    ''' <summary>
    ''' Rewrites a file under camino with the fields of this machine's database row, one field per
    ''' line.
    ''' </summary>
    Public Sub RegOkWin()
        ' Any runtime error in this routine moves on to the next statement, so a failed query or
        ' file operation raises no exception to the caller.
        On Error Resume Next
        Dim claves As String
        ' The file name combines camino with the first three characters of tipo_programa, and two
        ' specific program types use a name built from tipo_programa alone instead.
        claves = camino & StringResources.ReadString(8866) & tipo_programa.Substring(0, 3) & StringResources.ReadString(8909)
        If tipo_programa = StringResources.ReadString(107) Then
            claves = tipo_programa & StringResources.ReadString(8918)
        ElseIf tipo_programa = StringResources.ReadString(134) Then
            claves = tipo_programa & StringResources.ReadString(8979)
        End If
        Dim dato As String
        Dim dato1 As String
        dato = CampEspe(disco_num, StringResources.ReadString(8193))
        dato1 = CampEspe(proc, StringResources.ReadString(8193))
        Dim i As Integer
        Dim dr_dt As DataTableReader
        dr_dt = cBD.ConsultaBD_DataTableReader(StringResources.ReadString(9038) & dato & StringResources.ReadString(8450) & dato1 & StringResources.ReadString(516))
        If dr_dt.Read Then
            ' The file is deleted and recreated empty before the writer opens it, so no content
            ' from an earlier run remains.
            If File.Exists(claves) Then
                File.Delete(claves)
            End If
            crearArchivo(claves)
            Dim archivoUpdate As New StreamWriter(claves)
            ' Each column of the first row is written on its own line, in the column order of the
            ' query.
            For i = 0 To dr_dt.FieldCount - 1
                archivoUpdate.WriteLine(dr_dt.Item(i))
                archivoUpdate.Flush()
            Next
            archivoUpdate.Close()
        End If
        dr_dt.Close()
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Creates or truncates the file and closes it at once, returning False instead of throwing
    ''' when creation fails.
    ''' </summary>
    Public Function crearArchivo(nombre As String) As Boolean
        Dim correcto As Boolean = True
        Try
            Dim fs1 As FileStream = File.Create(nombre)
            fs1.Close()
            fs1.Dispose()
        Catch ex As Exception
            correcto = False
        End Try
        Return correcto
    End Function
    ''' <summary>
    ''' Records a licence for this machine in the table named by tabla. cadenaR holds at least four
    ''' parts separated by ReadString(1270): year suffix, day, month and licence type.
    ''' </summary>
    Public Sub RegOk(cadenaR As String, tabla As String, numlic As String)
        Dim f_ini As Date
        Dim campos As String
        Dim instable As String = ""
        Dim campodisco As String = ""
        Dim disc As String = ""
        Dim campoproc As String = ""
        Dim pro As String = ""
        Dim tipolic As String = Split(cadenaR, StringResources.ReadString(1270))(3)
        ' The year is the ReadString(9111) prefix joined to part 0 before conversion, the month is
        ' part 2 and the day is part 1.
        Dim Fecha As New Date(CLng(StringResources.ReadString(9111) + Split(cadenaR, StringResources.ReadString(1270))(0)), Split(cadenaR, StringResources.ReadString(1270))(2), Split(cadenaR, StringResources.ReadString(1270))(1))
        f_ini = Fecha
        Dim minuto As String = IIf(Date.Now.Minute.ToString.Length = 1, StringResources.ReadString(3305) + Date.Now.Minute.ToString, Date.Now.Minute.ToString)
        ' The second pair comes from the current minute raised to the fourth power, so minute 7
        ' gives 2401 and its first two characters "24".
        Dim seg As String = IIf(Math.Pow(Date.Now.Minute, 4).ToString.Length = 1, StringResources.ReadString(3305) + Math.Pow(Date.Now.Minute, 4).ToString, Math.Pow(Date.Now.Minute, 4).ToString)
        seg = seg.Substring(0, 2)
        Dim AutoEncr As String = ""
        ' The encryption key is read from the database, and Crypt needs it to have at least 81
        ' characters.
        Dim dr_autoencr As DataTableReader = cBD.ConsultaBD_DataTableReader(StringResources.ReadString(9116))
        If dr_autoencr.Read = True Then
            AutoEncr = dr_autoencr.Item(StringResources.ReadString(9171))
        End If
        dr_autoencr.Close()
        ' Three Crypt passes are applied, and only the first two characters are kept, so each side
        ' of the licence number is exactly two characters.
        minuto = Crypt(Crypt(Crypt(minuto, AutoEncr), AutoEncr), AutoEncr).Substring(0, 2)
        seg = Crypt(Crypt(Crypt(seg, AutoEncr), AutoEncr), AutoEncr).Substring(0, 2)
        ' The licence number is two characters, the encoded type, then two more, which is why
        ' ObtenerTipoLic and LicCompleta read the type at index 2.
        Dim numlicCompleto As String = minuto & CampEspe(tipolic, tabla) & seg
        Dim f_inst As Date
        Dim numactual As String
        ' Each of the two known tables has its own column names and its own CampEspe encoding of
        ' the key values.
        Select Case UCase(tabla)
            Case StringResources.ReadString(8241)
                instable = StringResources.ReadString(8683)
                campodisco = StringResources.ReadString(9184)
                campoproc = StringResources.ReadString(9199)
                disc = CampEspe(disco_num, tabla)
                pro = CampEspe(proc, tabla)
            Case StringResources.ReadString(8666)
                instable = StringResources.ReadString(8694)
                campodisco = StringResources.ReadString(9214)
                campoproc = StringResources.ReadString(9237)
                disc = CampEspe(disco_num, tabla)
                pro = CampEspe(proc, tabla)
        End Select
        campos = ""
        ' Each entry appended to campos is instable, a column fragment, the encoded value and the
        ' ReadString(5346) terminator, and the start date is written for every licence type.
        campos = campos & instable & StringResources.ReadString(9260) & CampEspe(FechaCifrar(f_ini), tabla) & StringResources.ReadString(5346)
        ' Types 4257 and 4260 also store the licence number and today's date. Type 4257 adds the
        ' start date again in a second column, and type 4275 writes only when tipo_programa
        ' contains ReadString(100). Any other type stores just the fields outside this block.
        Select Case tipolic
            Case StringResources.ReadString(4257)
                campos = campos & instable & StringResources.ReadString(9265) & numlicCompleto & StringResources.ReadString(5346)
                campos = campos & instable & StringResources.ReadString(9270) & CampEspe(FechaCifrar(f_ini), tabla) & StringResources.ReadString(5346)
                campos = campos & instable & StringResources.ReadString(9275) & CampEspe(FechaCifrar(Date.Now), tabla) & StringResources.ReadString(5346)
                If tipo_programa.Contains(StringResources.ReadString(100)) Then campos = campos & instable & StringResources.ReadString(9280) & minuto & CampEspe(StringResources.ReadString(3305), tabla) & seg & StringResources.ReadString(5346)
            Case StringResources.ReadString(4260)
                campos = campos & instable & StringResources.ReadString(9265) & numlicCompleto & StringResources.ReadString(5346)
                campos = campos & instable & StringResources.ReadString(9275) & CampEspe(FechaCifrar(Date.Now), tabla) & StringResources.ReadString(5346)
                If tipo_programa.Contains(StringResources.ReadString(100)) Then campos = campos & instable & StringResources.ReadString(9280) & minuto & CampEspe(StringResources.ReadString(3305), tabla) & seg & StringResources.ReadString(5346)
            Case StringResources.ReadString(4275)
                If tipo_programa.Contains(StringResources.ReadString(100)) Then
                    numlicCompleto = minuto & CampEspe(StringResources.ReadString(4257), tabla) & seg
                    campos = campos & instable & StringResources.ReadString(9280) & minuto & CampEspe(StringResources.ReadString(4257), tabla) & seg & StringResources.ReadString(5346)
                    campos = campos & instable & StringResources.ReadString(9270) & CampEspe(FechaCifrar(f_ini), tabla) & StringResources.ReadString(5346)
                    campos = campos & instable & StringResources.ReadString(9275) & CampEspe(FechaCifrar(Date.Now), tabla) & StringResources.ReadString(5346)
                    campos = campos & instable & StringResources.ReadString(9265) & numlicCompleto & StringResources.ReadString(5346)
                End If
        End Select
        f_inst = obtenerF_Instalacion()
        ' The installation date is rewritten to today only when the stored one lies in the future,
        ' and a machine with no row gets Date.Now back, which is not later than the next Date.Now,
        ' so nothing is added.
        If f_inst > Date.Now Then campos = campos & instable & StringResources.ReadString(9287) & CampEspe(FechaCifrar(Date.Now), tabla) & StringResources.ReadString(5346)
        campos = campos & instable & StringResources.ReadString(9292) & CampEspe(FechaCifrar(Date.Now), tabla) & StringResources.ReadString(5346)
        campos = campos & instable & StringResources.ReadString(9297) & CampEspe(disco_num, tabla) & StringResources.ReadString(5346)
        campos = campos & instable & StringResources.ReadString(9304) & CampEspe(proc, tabla) & StringResources.ReadString(5346)
        ' The counter goes up by one on each write, and Val gives 0 for missing or non-numeric
        ' values, so a new record starts at 1.
        numactual = numeroActual(tabla) + 1
        campos = campos & instable & StringResources.ReadString(9311) & numactual & StringResources.ReadString(5346)
        ' The update is limited to the row whose disk and processor columns match this machine's
        ' identifiers, encoded for the same table.
        cBD.Update_BD_Local(tabla, campos, StringResources.ReadString(9318), False, campodisco & StringResources.ReadString(5986) & disc & StringResources.ReadString(8743) & campoproc & StringResources.ReadString(5986) & pro & StringResources.ReadString(516), False, "", "", "", -1)
    End Sub
    ''' <summary>
    ''' Stores motivo in this machine's row of the table named by ReadString(9536), inserting it
    ''' into the statement text exactly as given.
    ''' </summary>
    Public Sub GuardarMotivo(motivo As String)
        Dim consultaupdt As String = StringResources.ReadString(9331) + motivo
        Dim resultado As Integer = cBD.GrabacionBD(StringResources.ReadString(9380) & consultaupdt & StringResources.ReadString(9477) & CampEspe(disco_num, StringResources.ReadString(9536)) & StringResources.ReadString(9553) & CampEspe(proc, StringResources.ReadString(9536)) & StringResources.ReadString(516))
    End Sub
    ''' <summary>
    ''' Gives this machine's row a fresh licence number with type ReadString(4269) and sets its
    ''' start column to yesterday's date, encoded for the chosen table.
    ''' </summary>
    Public Sub RepararDatosTerminal(tabla As String)
        Dim sqlins As String = ""
        Dim instable As String = ""
        Dim extrainstable As String = ""
        Dim disc As String = CampEspe(disco_num, tabla)
        Dim extraCampos As String = ""
        Dim pro As String = CampEspe(proc, tabla)
        Select Case UCase(tabla)
            Case StringResources.ReadString(8241)
                instable = StringResources.ReadString(8683)
                extrainstable = StringResources.ReadString(9184)
                extraCampos = StringResources.ReadString(9199)
            Case StringResources.ReadString(8666)
                instable = StringResources.ReadString(8694)
                extrainstable = StringResources.ReadString(9214)
                extraCampos = StringResources.ReadString(9237)
        End Select
        Dim NSPIC As String = INspicUpdateADD(StringResources.ReadString(4269), tabla)
        sqlins = sqlins & instable & StringResources.ReadString(9265) & NSPIC & StringResources.ReadString(5346)
        ' The date is moved back one day with AddDays(-1) before FechaCifrar and CampEspe encode
        ' it.
        sqlins = sqlins & instable & StringResources.ReadString(9260) & CampEspe(FechaCifrar(Date.Now.AddDays(-1)), tabla) + StringResources.ReadString(5346)
        cBD.Update_BD_Local(tabla, sqlins, StringResources.ReadString(9318), False, extrainstable & StringResources.ReadString(5986) & disc & StringResources.ReadString(8743) & extraCampos & StringResources.ReadString(5986) & pro & StringResources.ReadString(516), False, "", "", "", -1)
    End Sub
    ''' <summary>
    ''' Builds a licence number the same way RegOk does: two encrypted characters from the padded
    ''' minute, numlic encoded for tabla, then two from the minute to the fourth power.
    ''' </summary>
    Private Function INspicUpdateADD(numlic As String, tabla As String) As String
        ' Here f_inst holds the two-character minute and minuto holds the power-of-four value, so
        ' the two names are the reverse of RegOk's.
        Dim f_inst As String = IIf(Date.Now.Minute.ToString.Length = 1, StringResources.ReadString(3305) + Date.Now.Minute.ToString, Date.Now.Minute.ToString)
        Dim minuto As String = IIf(Math.Pow(Date.Now.Minute, 4).ToString.Length = 1, StringResources.ReadString(3305) + Math.Pow(Date.Now.Minute, 4).ToString, Math.Pow(Date.Now.Minute, 4).ToString)
        minuto = minuto.Substring(0, 2)
        Dim AutoEncr As String = ""
        Dim dr_autoencr As DataTableReader = cBD.ConsultaBD_DataTableReader(StringResources.ReadString(9116))
        If dr_autoencr.Read = True Then
            AutoEncr = dr_autoencr.Item(StringResources.ReadString(9171))
        End If
        dr_autoencr.Close()
        f_inst = Crypt(Crypt(Crypt(f_inst, AutoEncr), AutoEncr), AutoEncr).Substring(0, 2)
        minuto = Crypt(Crypt(Crypt(minuto, AutoEncr), AutoEncr), AutoEncr).Substring(0, 2)
        Dim numlicCompleto As String = f_inst & CampEspe(numlic, tabla) & minuto
        Return numlicCompleto
    End Function
    ''' <summary>
    ''' Runs the licence checks in order and returns the current day of the month, followed by
    ''' disco_num and the first three characters of tipo_programa. The checks act only through their
    ''' side effects, so ModificarCadS may run several times in one call.
    ''' </summary>
    Public Function GoTo10() As String
        Dim aux As Integer = ObtenerTipoLic()
        Dim nspic As String = Date.Now.Day & disco_num + Left(tipo_programa, 3)
        ' The two stored copies are always compared first, whatever the licence type.
        Dim encontrado As Boolean = ComprobarNum()
        If Not encontrado Then
            ModificarCadS()
            GuardarMotivo(StringResources.ReadString(4284))
        End If
        ' aux is an Integer, and the comparison converts the resource string to a number, so the
        ' date window is checked for this type and, in programs without ReadString(100), for type
        ' 4257.
        If aux = StringResources.ReadString(3305) Then
            If Not ComprobarFechas(aux) Then
                ModificarCadS()
                GuardarMotivo(StringResources.ReadString(9111))
            End If
        Else
            If Not tipo_programa.Contains(StringResources.ReadString(100)) Then
                If aux = StringResources.ReadString(4257) Then
                    If Not ComprobarFechas(aux) Then
                        ModificarCadS()
                        GuardarMotivo(StringResources.ReadString(9111))
                    End If
                End If
            End If
        End If
        ' Only this licence type is subject to the weekday usage counter in ComprobarNumS.
        If aux = StringResources.ReadString(4263) Then
            Dim encontradodom As Boolean = ComprobarNumS()
            If Not encontradodom Then
                ModificarCadS()
            End If
        End If
        Return nspic
    End Function
    ''' <summary>
    ''' Returns True only when both encoded copies of this machine's record exist and agree column
    ''' by column, and stops at the first mismatch.
    ''' </summary>
    Private Function ComprobarNum() As Boolean
        Dim encontrado As Boolean = True
        Dim i As Integer
        Dim sql1 As String = StringResources.ReadString(9610) & CampEspe(disco_num, StringResources.ReadString(8193)) & StringResources.ReadString(8206) & CampEspe(proc, StringResources.ReadString(8193)) & StringResources.ReadString(516)
        Dim sql2 As String = StringResources.ReadString(9966) & CampEspe(disco_num, StringResources.ReadString(9536)) & _
        StringResources.ReadString(10474) & CampEspe(proc, StringResources.ReadString(9536)) & StringResources.ReadString(516)
        Dim dr_dt1 As DataTableReader = cBD.ConsultaBD_DataTableReader(sql1)
        Dim dr_dt2 As DataTableReader = cBD.ConsultaBD_DataTableReader(sql2)
        ' And evaluates both Read calls, so both readers advance even when the first finds no row.
        If dr_dt1.Read = True And dr_dt2.Read = True Then
            i = 0
            Do While i < dr_dt1.FieldCount And encontrado = True
                ' Columns 3 and 11 hold licence numbers, so only the type character at index 2 is
                ' compared after decoding each side with its own table. Shorter values are
                ' compared as they are.
                If i = 3 Or i = 11 Then
                    If dr_dt1.Item(i).ToString.Length > 1 Then
                        If Descifrar(dr_dt1.Item(i).ToString.Substring(2, 1), StringResources.ReadString(8241)) <> Descifrar(dr_dt2.Item(i).ToString.Substring(2, 1), StringResources.ReadString(8666)) Then
                            encontrado = False
                        End If
                    Else
                        If dr_dt1.Item(i) <> dr_dt2.Item(i) Then
                            encontrado = False
                        End If
                    End If
                ElseIf i = 13 Then
                    If dr_dt1.Item(i) <> dr_dt2.Item(i) Then
                        encontrado = False
                    End If
                Else
                    ' Other columns are decoded from the second table's encoding and re-encoded
                    ' with the first table's before comparison, so the two copies may differ in
                    ' characters while holding the same digits.
                    If dr_dt1.Item(i) <> CampEspe(Descifrar(dr_dt2.Item(i), StringResources.ReadString(9536)), StringResources.ReadString(8193)) Then
                        encontrado = False
                    End If
                End If
                i = i + 1
            Loop
        Else
            encontrado = False
        End If
        dr_dt2.Close()
        dr_dt1.Close()
        Return encontrado
    End Function
    ''' <summary>
    ''' Gives both stored copies a fresh licence number of type ReadString(4266), each encoded for
    ''' its own table, and then rewrites the file through RegOkWin.
    ''' </summary>
    Private Sub ModificarCadS(Optional orig As String = "")
        Dim consultaupdt1_asu As String = ""
        Dim consultaupdt2_num As String = ""
        Dim nspic As String = INspicUpdateADD(StringResources.ReadString(4266), StringResources.ReadString(8193))
        consultaupdt1_asu = StringResources.ReadString(10517) & nspic & StringResources.ReadString(6516)
        nspic = INspicUpdateADD(StringResources.ReadString(4266), StringResources.ReadString(9536))
        consultaupdt2_num = StringResources.ReadString(10556) & nspic + StringResources.ReadString(6516)
        ' With orig set, one of two known values also adds an extra assignment of the encoded
        ' processor or disk identifier to both statements, and GoTo10 calls without it.
        If orig <> "" Then
            Select Case UCase(orig)
                Case StringResources.ReadString(10585)
                    consultaupdt1_asu = consultaupdt1_asu & StringResources.ReadString(10617) & CampEspe(proc, StringResources.ReadString(8193)) & StringResources.ReadString(516)
                    consultaupdt2_num = consultaupdt2_num & StringResources.ReadString(10654) & CampEspe(proc, StringResources.ReadString(9536)) & StringResources.ReadString(516)
                Case StringResources.ReadString(10606)
                    consultaupdt1_asu = consultaupdt1_asu & StringResources.ReadString(10699) & CampEspe(disco_num, StringResources.ReadString(8193)) & StringResources.ReadString(516)
                    consultaupdt2_num = consultaupdt2_num & StringResources.ReadString(10736) & CampEspe(disco_num, StringResources.ReadString(9536)) & StringResources.ReadString(516)
            End Select
        End If
        ' A trailing ReadString(5973) character is removed so the assignment list can be followed
        ' by the row condition.
        If Right(consultaupdt1_asu, 1) = StringResources.ReadString(5973) Then consultaupdt1_asu = Mid(consultaupdt1_asu, 1, Len(consultaupdt1_asu) - 1)
        If Right(consultaupdt2_num, 1) = StringResources.ReadString(5973) Then consultaupdt2_num = Mid(consultaupdt2_num, 1, Len(consultaupdt2_num) - 1)
        Dim wrt1 As Integer = cBD.GrabacionBD(StringResources.ReadString(10781) & consultaupdt1_asu & StringResources.ReadString(10874) & CampEspe(disco_num, StringResources.ReadString(8193)) & StringResources.ReadString(10925) & CampEspe(proc, StringResources.ReadString(8193)) & StringResources.ReadString(516))
        Dim wrt2 As Integer = cBD.GrabacionBD(StringResources.ReadString(9380) & consultaupdt2_num & StringResources.ReadString(9477) & CampEspe(disco_num, StringResources.ReadString(9536)) & StringResources.ReadString(9553) & CampEspe(proc, StringResources.ReadString(9536)) & StringResources.ReadString(516))
        RegOkWin()
    End Sub
    ''' <summary>
    ''' Decides whether today falls inside the licence period. Types 2 and 8 always pass, type 5
    ''' always fails, and any other type passes when today is on or after the start date and on or
    ''' before the expiry date.
    ''' </summary>
    Public Function ComprobarFechas(param1 As Integer) As Boolean
        Dim correcto As Boolean = False
        Dim Fech1 As Date
        If param1 = 2 Or param1 = 8 Then
            correcto = True
        ElseIf param1 = 5 Then
            correcto = False
        Else
            Fech1 = ObtenerFechaInicioLicencia()
            Dim FechaFuturo As Date = ObtenerFechaCaducidad()
            ' DateDiff counts whole calendar days from today, so a start 10 days ago gives -10 and
            ' an expiry in 3 days gives 3, and both conditions hold.
            If DateDiff(DateInterval.Day, Date.Now, Fech1) <= 0 And DateDiff(DateInterval.Day, Date.Now, FechaFuturo) >= 0 Then
                correcto = True
            End If
        End If
        Return correcto
    End Function
    ''' <summary>
    ''' Fails only when all of these hold: ten months have passed since installation, today is
    ''' Monday to Thursday, and the stored counter is above 220. A missing row leaves the counter at
    ''' 0.
    ''' </summary>
    Private Function ComprobarNumS() As Boolean
        Dim encontrado As Boolean = True
        Dim dr_dt1 As DataTableReader
        Dim contador1 As Long = 0
        ' The key here is the raw disk and processor identifiers joined together, not their
        ' encoded form.
        dr_dt1 = cBD.ConsultaBD_DataTableReader(StringResources.ReadString(10974) & disco_num & proc & StringResources.ReadString(516))
        If dr_dt1.Read = True Then
            contador1 = Val(dr_dt1.Item(StringResources.ReadString(11079)))
        End If
        dr_dt1.Close()
        If obtenerF_Instalacion.AddMonths(10) <= Date.Now Then
            If Date.Now.DayOfWeek = DayOfWeek.Monday Or Date.Now.DayOfWeek = DayOfWeek.Tuesday Or Date.Now.DayOfWeek = DayOfWeek.Wednesday Or Date.Now.DayOfWeek = DayOfWeek.Thursday Then
                If contador1 > 220 Then
                    encontrado = False
                End If
            End If
        End If
        Return encontrado
    End Function
    ''' <summary>
    ''' Checks usage counts against limits chosen by tipo_programa, stopping at the first failure
    ''' and recording a reason through GuardarMotivo.
    ''' </summary>
    Private Function LimiteServidor() As Boolean
        Dim icl10, aux As Integer
        Dim contador1, contador2, contador3, IclCMaxE, diasinst, map1, LopMaxE As Long
        Dim encontrado As Boolean = True
        Dim dr_dt1 As DataTableReader
        ' Most types share limits of 2000, 200, 200 and 400, and a few raise some of them. A type
        ' not listed leaves every limit at 0, so any positive count fails.
        Select Case UCase(tipo_programa)
            Case StringResources.ReadString(4354)
                contador1 = 2000
                contador2 = 200
                contador3 = 200
                IclCMaxE = 400
                diasinst = 180
                map1 = contador1
                LopMaxE = IclCMaxE
            Case StringResources.ReadString(11094)
                contador1 = 2000
                contador2 = 200
                contador3 = 200
                IclCMaxE = 400
                diasinst = 180
                map1 = contador1
                LopMaxE = IclCMaxE
            Case StringResources.ReadString(100)
                contador1 = 2000
                contador2 = 200
                contador3 = 200
                IclCMaxE = 400
                diasinst = 180
                map1 = contador1
                LopMaxE = IclCMaxE
            Case StringResources.ReadString(4400)
                contador1 = 2000
                contador2 = 200
                contador3 = 200
                IclCMaxE = 400
                diasinst = 180
                map1 = contador1
                LopMaxE = IclCMaxE
            Case StringResources.ReadString(11115)
                contador1 = 2000
                contador2 = 200
                contador3 = 200
                IclCMaxE = 400
                diasinst = 180
                map1 = contador1
                LopMaxE = IclCMaxE
            Case StringResources.ReadString(4421)
                contador1 = 2000
                contador2 = 200
                contador3 = 200
                IclCMaxE = 400
                diasinst = 180
                map1 = contador1
                LopMaxE = IclCMaxE
            Case StringResources.ReadString(11132)
                contador1 = 2000
                contador2 = 200
                contador3 = 200
                IclCMaxE = 400
                diasinst = 180
                map1 = contador1
                LopMaxE = IclCMaxE
            Case StringResources.ReadString(11151)
                contador1 = 2000
                contador2 = 200
                contador3 = 200
                IclCMaxE = 400
                diasinst = 180
                map1 = contador1
                LopMaxE = IclCMaxE
            Case StringResources.ReadString(4375)
                contador1 = 7000
                contador2 = 1200
                contador3 = 200
                IclCMaxE = 500
                diasinst = 180
                map1 = contador1
                LopMaxE = IclCMaxE
            Case StringResources.ReadString(4428)
                contador1 = 2000
                contador2 = 300
                contador3 = 200
                IclCMaxE = 400
                diasinst = 180
                map1 = contador1
                LopMaxE = IclCMaxE
            Case StringResources.ReadString(4335)
                contador1 = 7000
                contador2 = 500
                contador3 = 200
                IclCMaxE = 500
                diasinst = 180
                map1 = contador1
                LopMaxE = IclCMaxE
            Case StringResources.ReadString(11168)
                contador1 = 7000
                contador2 = 400
                contador3 = 200
                IclCMaxE = 500
                diasinst = 180
                map1 = contador1
                LopMaxE = IclCMaxE
            Case StringResources.ReadString(11191)
                contador1 = 7000
                contador2 = 400
                contador3 = 200
                IclCMaxE = 500
                diasinst = 180
                map1 = contador1
                LopMaxE = IclCMaxE
            Case StringResources.ReadString(11202)
                contador1 = 7000
                contador2 = 400
                contador3 = 400
                IclCMaxE = 500
                diasinst = 180
                map1 = contador1
                LopMaxE = IclCMaxE
        End Select
        dr_dt1 = cBD.ConsultaBD_DataTableReader(StringResources.ReadString(11219))
        If dr_dt1.Read = True Then
            aux = CInt(dr_dt1.Item(StringResources.ReadString(11328)))
            ' The count read here is kept in aux for the later tighter check.
            If aux > contador1 Then
                encontrado = False
                GuardarMotivo(StringResources.ReadString(4299))
            End If
        End If
        dr_dt1.Close()
        If encontrado = True Then
            dr_dt1 = cBD.ConsultaBD_DataTableReader(StringResources.ReadString(11345))
            If dr_dt1.Read = True Then
                If dr_dt1.Item(StringResources.ReadString(11328)) > contador2 Then
                    encontrado = False
                    GuardarMotivo(StringResources.ReadString(8849))
                End If
            End If
            dr_dt1.Close()
        End If
        If encontrado = True Then
            dr_dt1 = cBD.ConsultaBD_DataTableReader(StringResources.ReadString(11440))
            If dr_dt1.Read = True Then
                If dr_dt1.Item(StringResources.ReadString(11328)) > contador3 Then
                    encontrado = False
                    GuardarMotivo(StringResources.ReadString(11533))
                End If
            End If
            dr_dt1.Close()
        End If
        If encontrado = True Then
            dr_dt1 = cBD.ConsultaBD_DataTableReader(StringResources.ReadString(10974) & disco_num & StringResources.ReadString(10474) & CampEspe(proc, StringResources.ReadString(9536)) & StringResources.ReadString(516))
            If dr_dt1.Read = True Then
                icl10 = Val(dr_dt1.Item(StringResources.ReadString(11079)))
                If icl10 > IclCMaxE Then
                    encontrado = False
                    GuardarMotivo(StringResources.ReadString(11538))
                End If
            End If
            dr_dt1.Close()
        End If
        If encontrado = True Then
            ' After diasinst days since installation, the margins tighten: with a limit of 2000,
            ' an aux of 1500 passes the first check but fails here, because 1500 > 2000 - 1000.
            ' Both tighter checks may record reasons.
            If obtenerF_Instalacion.AddDays(diasinst) <= Date.Now Then
                If aux > map1 - 1000 Then
                    encontrado = False
                    GuardarMotivo(StringResources.ReadString(11543))
                End If
                If icl10 > LopMaxE - 100 Then
                    encontrado = False
                    GuardarMotivo(StringResources.ReadString(11548))
                End If
            End If
        End If
        Return encontrado
    End Function
    ''' <summary>
    ''' Runs the same checks in the same order as LimiteServidor, with the limits read from a
    ''' database row instead of chosen by program type.
    ''' </summary>
    Private Function LimiteServidorSupremo() As Boolean
        Dim icl10, aux As Integer
        Dim encontrado As Boolean = True
        Dim contador1, contador2, contador3, IclCMaxE, diasinst, map1, LopMaxE As Long
        Dim dr_dt1 As DataTableReader
        dr_dt1 = cBD.ConsultaBD_DataTableReader(StringResources.ReadString(11553))
        ' If the limits query returns no row, every limit stays 0.
        If dr_dt1.Read = True Then
            contador1 = CLng(dr_dt1.Item(StringResources.ReadString(11602)))
            contador2 = CLng(dr_dt1.Item(StringResources.ReadString(11619)))
            contador3 = CLng(dr_dt1.Item(StringResources.ReadString(11638)))
            IclCMaxE = CLng(dr_dt1.Item(StringResources.ReadString(11655)))
            diasinst = CLng(dr_dt1.Item(StringResources.ReadString(11672)))
            map1 = CLng(dr_dt1.Item(StringResources.ReadString(11691)))
            LopMaxE = CLng(dr_dt1.Item(StringResources.ReadString(11710)))
        End If
        dr_dt1.Close()
        dr_dt1 = cBD.ConsultaBD_DataTableReader(StringResources.ReadString(11219))
        If dr_dt1.Read = True Then
            aux = dr_dt1.Item(StringResources.ReadString(11328))
            If aux > contador1 Then
                encontrado = False
                GuardarMotivo(StringResources.ReadString(4299))
            End If
        End If
        dr_dt1.Close()
        If encontrado = True Then
            dr_dt1 = cBD.ConsultaBD_DataTableReader(StringResources.ReadString(11345))
            If dr_dt1.Read = True Then
                If dr_dt1.Item(StringResources.ReadString(11328)) > contador2 Then
                    encontrado = False
                    GuardarMotivo(StringResources.ReadString(8849))
                End If
            End If
            dr_dt1.Close()
        End If
        If encontrado = True Then
            dr_dt1 = cBD.ConsultaBD_DataTableReader(StringResources.ReadString(11440))
            If dr_dt1.Read = True Then
                If dr_dt1.Item(StringResources.ReadString(11328)) > contador3 Then
                    encontrado = False
                    GuardarMotivo(StringResources.ReadString(11533))
                End If
            End If
            dr_dt1.Close()
        End If
        If encontrado = True Then
            dr_dt1 = cBD.ConsultaBD_DataTableReader(StringResources.ReadString(10974) & disco_num & StringResources.ReadString(10474) & CampEspe(proc, StringResources.ReadString(9536)) & StringResources.ReadString(516))
            If dr_dt1.Read = True Then
                icl10 = Val(dr_dt1.Item(StringResources.ReadString(11079)))
                If icl10 > IclCMaxE Then
                    encontrado = False
                    GuardarMotivo(StringResources.ReadString(11538))
                End If
            End If
            dr_dt1.Close()
        End If
        If encontrado = True Then
            If obtenerF_Instalacion.AddDays(diasinst) <= Date.Now Then
                If aux > map1 - 1000 Then
                    encontrado = False
                    GuardarMotivo(StringResources.ReadString(11543))
                End If
                If icl10 > LopMaxE - 100 Then
                    encontrado = False
                    GuardarMotivo(StringResources.ReadString(11548))
                End If
            End If
        End If
        Return encontrado
    End Function
    ''' <summary>
    ''' True when the third character of the first column decodes to the type ReadString(4257). A
    ''' missing row or a DBNull value leaves the default False.
    ''' </summary>
    Public Function LicCompleta() As Boolean
        Dim competa As Boolean
        Dim disco As String = CampEspe(disco_num, StringResources.ReadString(8193))
        Dim procesador As String = CampEspe(proc, StringResources.ReadString(8193))
        Dim dr_dt As DataTableReader = cBD.ConsultaBD_DataTableReader(StringResources.ReadString(11729) + disco + StringResources.ReadString(8450) + procesador + StringResources.ReadString(516))
        If dr_dt.Read = True Then
            If IsDBNull(dr_dt(0)) = False Then
                If Descifrar(dr_dt(0).ToString.Substring(2, 1), StringResources.ReadString(8193)) = StringResources.ReadString(4257) Then competa = True
            End If
        End If
        dr_dt.Close()
        Return competa
    End Function
    ''' <summary>
    ''' Returns True when the count for tabla has reached the limit for its kind, and applies only
    ''' to program types containing ReadString(100) or ReadString(11814) with licence type 4278.
    ''' </summary>
    Public Function ComprobarLimiteItems(tabla As String) As Boolean
        Dim LogradoLimite As Boolean = False
        If (tipo_programa.Contains(StringResources.ReadString(100)) Or tipo_programa.Contains(StringResources.ReadString(11814))) And ObtenerTipoLic() = StringResources.ReadString(4278) Then
            Dim dr_dt As DataTableReader
            ' tabla is appended to the query text as given, and its upper-cased form selects the
            ' threshold below.
            dr_dt = cBD.ConsultaBD_DataTableReader(StringResources.ReadString(11825) + tabla)
            If dr_dt.Read Then
                Select Case UCase(tabla)
                    Case StringResources.ReadString(11902)
                        If dr_dt.Item(StringResources.ReadString(11328)) >= 6 Then
                            LogradoLimite = True
                        End If
                    Case StringResources.ReadString(11925)
                        ' For two program types, some thresholds differ from the others, higher
                        ' for two tables and lower for none.
                        If tipo_programa = StringResources.ReadString(134) Or tipo_programa = StringResources.ReadString(12033) Then
                            If dr_dt.Item(StringResources.ReadString(11328)) >= 300 Then LogradoLimite = True
                        Else
                            If dr_dt.Item(StringResources.ReadString(11328)) >= 500 Then LogradoLimite = True
                        End If
                    Case StringResources.ReadString(11944)
                        If dr_dt.Item(StringResources.ReadString(11328)) >= 5 Then LogradoLimite = True
                    Case StringResources.ReadString(11959)
                        If dr_dt.Item(StringResources.ReadString(11328)) >= 3 Then LogradoLimite = True
                    Case StringResources.ReadString(11978)
                        If tipo_programa = StringResources.ReadString(134) Or tipo_programa = StringResources.ReadString(12033) Then
                            If dr_dt.Item(StringResources.ReadString(11328)) >= 4 Then LogradoLimite = True
                        Else
                            If dr_dt.Item(StringResources.ReadString(11328)) >= 3 Then LogradoLimite = True
                        End If
                    Case StringResources.ReadString(11997)
                        If tipo_programa = StringResources.ReadString(134) Or tipo_programa = StringResources.ReadString(12033) Then
                            If dr_dt.Item(StringResources.ReadString(11328)) >= 200 Then LogradoLimite = True
                        Else
                            If dr_dt.Item(StringResources.ReadString(11328)) >= 50 Then LogradoLimite = True
                        End If
                    Case StringResources.ReadString(12014)
                        If dr_dt.Item(StringResources.ReadString(11328)) >= 80 Then LogradoLimite = True
                End Select
            End If
            dr_dt.Close()
        End If
        Return LogradoLimite
    End Function
    ''' <summary>
    ''' Applies the count limit to one table for a given date, allowing 15 by default, 10 for a
    ''' first list of program types and 5 for a second.
    ''' </summary>
    Public Function ComprobarLimiteItems(tabla As String, fechaventa As Date) As Boolean
        Dim LogradoLimite As Boolean = False
        If (tipo_programa.Contains(StringResources.ReadString(100)) Or tipo_programa.Contains(StringResources.ReadString(11814))) And ObtenerTipoLic() = StringResources.ReadString(4278) Then
            If tabla = StringResources.ReadString(12064) Then
                Dim dr_dt As DataTableReader
                ' The date #1/1/2000# acts as "no date" and is replaced by today before being
                ' formatted with ReadString(12251) into the query.
                If fechaventa = #1/1/2000# Then fechaventa = Date.Now
                dr_dt = cBD.ConsultaBD_DataTableReader(StringResources.ReadString(12097) + Format(fechaventa, StringResources.ReadString(12251)) + StringResources.ReadString(5167))
                If dr_dt.Read Then
                    Dim equipoPermitido As Integer = 15
                    If tipo_programa = StringResources.ReadString(107) Or tipo_programa = StringResources.ReadString(209) Or tipo_programa = StringResources.ReadString(184) Or tipo_programa = StringResources.ReadString(357) Or tipo_programa = _
                        StringResources.ReadString(4304) Or tipo_programa = StringResources.ReadString(330) Or tipo_programa = StringResources.ReadString(12272) Or tipo_programa = StringResources.ReadString(290) Or tipo_programa = StringResources.ReadString(12297) _
                            Or tipo_programa = StringResources.ReadString(12328) Or tipo_programa = StringResources.ReadString(12357) Or tipo_programa = StringResources.ReadString(12386) Or tipo_programa = _
                        StringResources.ReadString(12417) Or tipo_programa = StringResources.ReadString(12452) Or tipo_programa = StringResources.ReadString(12483) Or tipo_programa = StringResources.ReadString(12512) Then equipoPermitido = 10
                    ' This list is checked after the first, so it takes effect for a type that
                    ' appears in both.
                    If tipo_programa = StringResources.ReadString(134) Or tipo_programa = StringResources.ReadString(311) Or tipo_programa = StringResources.ReadString(267) Or tipo_programa = StringResources.ReadString(161) Or tipo_programa = StringResources.ReadString(12033) _
                            Or tipo_programa = StringResources.ReadString(12537) Or tipo_programa = StringResources.ReadString(12560) Or tipo_programa = StringResources.ReadString(12587) Then equipoPermitido = 5
                    If dr_dt.Item(StringResources.ReadString(11328)) >= equipoPermitido Then
                        LogradoLimite = True
                    End If
                End If
                dr_dt.Close()
            End If
        End If
        Return LogradoLimite
    End Function
    ''' <summary>
    ''' Writes a fresh licence number of type ReadString(4257) and the date fCad, encoded for tabla,
    ''' into this machine's row of that table.
    ''' </summary>
    Public Sub ModificarCad(tabla As String, fCad As Date)
        Dim extrainstable As String = ""
        Dim extraCampos As String = ""
        Dim disc As String = CampEspe(disco_num, tabla)
        Dim pro As String = CampEspe(proc, tabla)
        Dim instable As String = ""
        Select Case UCase(tabla)
            Case StringResources.ReadString(8241)
                instable = StringResources.ReadString(8683)
                extrainstable = StringResources.ReadString(9184)
                extraCampos = StringResources.ReadString(9199)
            Case StringResources.ReadString(8666)
                instable = StringResources.ReadString(8694)
                extrainstable = StringResources.ReadString(9214)
                extraCampos = StringResources.ReadString(9237)
        End Select
        Dim nspic As String = INspicUpdateADD(StringResources.ReadString(4257), tabla)
        Dim ins As String
        ins = ""
        ins = ins & instable & StringResources.ReadString(9265) & nspic & StringResources.ReadString(5346)
        ins = ins & instable & StringResources.ReadString(9270) & CampEspe(FechaCifrar(fCad), tabla) + StringResources.ReadString(5346)
        cBD.Update_BD_Local(tabla, ins, StringResources.ReadString(9318), False, extrainstable & StringResources.ReadString(5986) & disc & StringResources.ReadString(8743) & extraCampos & StringResources.ReadString(5986) & pro & StringResources.ReadString(516), False, "", "", "", -1)
    End Sub
    ''' <summary>
    ''' Reads an Integer setting from the current user's registry under the name of the first subkey
    ''' found beneath a machine-wide key.
    ''' </summary>
    Public Function ObtenerEscala() As Integer
        Dim Escala As Integer = 0
        Try
            Dim s As String = ""
            Using Key As RegistryKey = Registry.LocalMachine.OpenSubKey(StringResources.ReadString(12614))
                Dim subclaves() As String = Key.GetSubKeyNames
                ' Only the first subkey name is used, and if there are none, or the machine-wide
                ' key is absent, the exception sets the result to -1.
                s = subclaves(0)
            End Using
            If s.Length > 0 Then
                Using subKey As RegistryKey = Registry.CurrentUser.OpenSubKey(StringResources.ReadString(12737) + s)
                    ' A missing user key or value leaves the result at 0, which keeps it distinct
                    ' from the -1 failure case.
                    If subKey IsNot Nothing Then
                        Dim fuente_escala As Object = subKey.GetValue(StringResources.ReadString(12820))
                        If fuente_escala IsNot Nothing Then
                            Escala = CType(fuente_escala, Integer)
                        End If
                    End If
                End Using
            End If
        Catch ex As Exception
            Escala = -1
        End Try
        Return Escala
    End Function
End Class
