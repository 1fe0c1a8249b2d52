' Query-and-repair helpers over Connection2. Each method builds a query from StringTable text plus
' a key and reads one row or all rows from a DataTableReader. It turns DBNull into a fallback
' value and closes the reader before returning. GetSyncedTotal and GetSyncedSums sum detail rows
' for a NumFactura and rewrite the stored header figure when it differs from that sum.
' FindDescriptionAndId and FindNameAndId first resolve a code to an id and then call
' FindDescription or FindName for the text. The panel checks in this module call HasRecentEntry,
' and WaitUntilAvailable polls IsAvailable.
Imports Caja_Copas
Namespace Global.App
Partial Module CashDeskHelpers

    ''' <summary>
    ''' Returns True when PeriodosCajeros holds a row for this Cajero dated today whose Fecha falls
    ''' from two hours ago up to, but not including, three hours ahead. The SKIP LOGIN profile gets
    ''' False without any query being run.
    ''' </summary>
    Public Function HasRecentEntry(ByVal Cajero As String) As Boolean
        Dim Todas As Boolean = False
        If CurrentProfile = "SKIP LOGIN" Then
            Return Todas
        End If
        Dim Fmt As String = "dd/MM/yyyy"
        ' The date literal is written month-first only when the lowercased connection string
        ' contains either of two markers. Every other database gets it day-first, so the same day
        ' produces a different literal depending on the connection.
        If LCase(Connection2._conexion.ConnectionString).Contains("britezo") Or LCase(Connection2._conexion.ConnectionString).Contains("rendario") Then
            Fmt = "MM/dd/yyyy"
        End If
        ' Window bounds: with the clock at 10:00, d is 08:00 and h is 13:00. A Fecha of 09:30
        ' counts, but one of exactly 13:00 does not.
        Dim d As DateTime = Date.Now.AddHours(-2)
        Dim h As DateTime = Date.Now.AddHours(3)
        Dim Orden As String
        Dim Dr As DataTableReader
        ' Double quotes inside Cajero are doubled so the name stays within the quoted literal. The
        ' date goes between # signs as a date literal.
        Orden = "SELECT Fecha FROM PeriodosCajeros WHERE Cajero=""" & Replace(Cajero, """", """""") & """ AND Fecha=#" & Format(Date.Now, Fmt) & "# ORDER BY id desc"
        Dr = Connection2.ConsultaBD_DataTableReader(Orden)
        If Dr.HasRows Then
            While Dr.Read
                ' Every returned row is checked. One match is enough to set True, and no later row
                ' can reset it.
                If Dr("Fecha") >= d And Dr("Fecha") < h Then
                    Todas = True
                End If
            End While
        End If
        Dr.Close()
        Return Todas
    End Function

    ''' <summary>
    ''' Sums one column over all detail rows for NumFactura, counting DBNull as 0. It then compares
    ''' the stored header figure with that sum rounded to RoundingDigits and rewrites the header
    ''' when they differ. The caller gets the unrounded sum. Example: rows 1.234 and 2 with
    ''' RoundingDigits 2 give suma 3.234. A stored 3.2 is replaced by 3.23, and 3.234 is returned.
    ''' </summary>
    Public Function GetSyncedTotal(ByVal NumFactura As String) As Double
        Dim Total As Double = 0
        Dim suma As Double = 0
        Dim Orden As String = StringTable.GetText(25850) & NumFactura
        Dim Dr As DataTableReader = Connection2.ConsultaBD_DataTableReader(Orden)
        While Dr.Read
            Dim T As Double = IIf(IsDBNull(Dr(StringTable.GetText(849))), 0, Dr(StringTable.GetText(849)))
            suma += T
        End While
        Dr.Close()
        Orden = StringTable.GetText(104223) & NumFactura
        Dr = Connection2.ConsultaBD_DataTableReader(Orden)
        ' Only the first header row is read. With no header row, Total stays 0, so any nonzero sum
        ' leads to an update.
        If Dr.Read Then
            Dim Leido As Double = IIf(IsDBNull(Dr(StringTable.GetText(25233))), 0, Dr(StringTable.GetText(25233)))
            Total = Leido
        End If
        Dr.Close()
        If Total <> Math.Round(suma, RoundingDigits) Then
            Dim Ordend As String = StringTable.GetText(66320) & Math.Round(suma, RoundingDigits) & StringTable.GetText(4143)
            Dim Resultado As Integer = Connection2.Update_BD_Local(StringTable.GetText(4769), Ordend, "", False, StringTable.GetText(60063) & NumFactura, False, "", "", "", -1)
        End If
        Return suma
    End Function

    ''' <summary>
    ''' Same two-query pass as GetSyncedTotal, but it sums two columns per row. The second column's
    ''' sum is checked against the header and written back when different. The first column's sum is
    ''' what the caller receives.
    ''' </summary>
    Public Function GetSyncedSums(ByVal NumFactura As String) As Double
        Dim Total As Double = 0
        Dim sumaSegunda As Double = 0
        Dim suma As Double = 0
        Dim Orden As String = StringTable.GetText(25850) & NumFactura
        Dim Dr As DataTableReader = Connection2.ConsultaBD_DataTableReader(Orden)
        While Dr.Read
            Dim T As Double = IIf(IsDBNull(Dr(StringTable.GetText(849))), 0, Dr(StringTable.GetText(849)))
            Dim T2 As Double = IIf(IsDBNull(Dr(StringTable.GetText(1208))), 0, Dr(StringTable.GetText(1208)))
            suma += T
            sumaSegunda += T2
        End While
        Dr.Close()
        Orden = StringTable.GetText(104223) & NumFactura
        Dr = Connection2.ConsultaBD_DataTableReader(Orden)
        If Dr.Read Then
            Dim Leido As Double = IIf(IsDBNull(Dr(StringTable.GetText(1208))), 0, Dr(StringTable.GetText(1208)))
            Total = Leido
        End If
        Dr.Close()
        ' The comparison is exact, without the RoundingDigits step that GetSyncedTotal applies.
        If Total <> sumaSegunda Then
            Dim Ordend As String = StringTable.GetText(66333) & sumaSegunda & StringTable.GetText(4143)
            Dim Resultado As Integer = Connection2.Update_BD_Local(StringTable.GetText(4769), Ordend, "", False, StringTable.GetText(60063) & NumFactura, False, "", "", "", -1)
        End If
        Return suma
    End Function

    ''' <summary>
    ''' Uses the same detail query as GetSyncedTotal but sums another column, counting DBNull as 0.
    ''' It only reads and never writes back, and returns 0 when no rows match.
    ''' </summary>
    Public Function SumColumnTotal(ByVal NumFactura As String) As Double
        Dim TTotal As Double = 0
        Dim Orden As String = StringTable.GetText(25850) & NumFactura
        Dim Dr As DataTableReader
        Dr = Connection2.ConsultaBD_DataTableReader(Orden)
        Dim Total As Double
        While Dr.Read
            Total = IIf(IsDBNull(Dr(StringTable.GetText(713))), 0, Dr(StringTable.GetText(713)))
            TTotal += Total
        End While
        Dr.Close()
        Return TTotal
    End Function

    ''' <summary>
    ''' Inserts a row holding Codigo and the current time only when the lookup for Codigo returns no
    ''' row. When a row exists, the database is left untouched.
    ''' </summary>
    Public Sub LogIfMissing(ByVal Codigo As String)
        Dim Dr As DataTableReader
        Dr = Connection2.ConsultaBD_DataTableReader(StringTable.GetText(104322) & Codigo)
        If Dr.Read() Then
        Else
            Dim Datos As String = StringTable.GetText(60602) & Codigo & StringTable.GetText(4143)
            ' Date.Now is joined in using the current culture's default date and time text.
            Datos = Datos & StringTable.GetText(43744) & Date.Now & StringTable.GetText(4143)
            Connection2.Insert_BD_Local(StringTable.GetText(104401), Datos, "", False, "")
        End If
        Dr.Close()
    End Sub

    ''' <summary>
    ''' Returns the default text with Id = -1 when no row matches or the tested column is DBNull.
    ''' Otherwise the id column is used both as the ByRef Id and as the key for FindDescription,
    ''' which runs a second query.
    ''' </summary>
    Public Function FindDescriptionAndId(ByVal Codigo As Long, ByRef Id As Long) As String
        Dim Descripcion As String = StringTable.GetText(63444)
        Dim Orden As String = StringTable.GetText(104416) & Codigo
        Id = -1
        Dim Dr As DataTableReader = Connection2.ConsultaBD_DataTableReader(Orden)
        If Dr.Read Then
            If Not IsDBNull(Dr(StringTable.GetText(82944))) Then
                Descripcion = FindDescription(CLng(Dr(StringTable.GetText(25321))))
                Id = CLng(Dr(StringTable.GetText(25321)))
            End If
        End If
        Dr.Close()
        Return Descripcion
    End Function

    ''' <summary>
    ''' Ids of 0 or below skip the query and return the default text. A DBNull description also
    ''' falls back to that same text.
    ''' </summary>
    Public Function FindDescription(ByVal Id As Long) As String
        Dim Descripcion As String = StringTable.GetText(63444)
        If Id > 0 Then
            Dim Orden As String = StringTable.GetText(104566) & Id
            Dim Dr As DataTableReader = Connection2.ConsultaBD_DataTableReader(Orden)
            If Dr.Read Then
                Descripcion = IIf(IsDBNull(Dr(StringTable.GetText(104645))), StringTable.GetText(63444), Dr(StringTable.GetText(104645)))
            End If
            Dr.Close()
        End If
        Return Descripcion
    End Function

    ''' <summary>
    ''' Follows FindDescriptionAndId but for names. The difference is that IdNombre is optional and
    ''' is left unchanged, rather than set to -1, when nothing is found.
    ''' </summary>
    Public Function FindNameAndId(ByVal Codigo As Long, Optional ByRef IdNombre As Long = -1) As String
        Dim Nombre As String = StringTable.GetText(63444)
        Dim Orden As String = StringTable.GetText(104660) & Codigo
        Dim Dr As DataTableReader = Connection2.ConsultaBD_DataTableReader(Orden)
        If Dr.Read Then
            If Not IsDBNull(Dr(StringTable.GetText(25706))) Then
                Nombre = FindName(CLng(Dr(StringTable.GetText(25706))))
                IdNombre = CLng(Dr(StringTable.GetText(25706)))
            End If
        End If
        Dr.Close()
        Return Nombre
    End Function

    ''' <summary>
    ''' Ids of 0 or below, a missing row or a DBNull name all return the default text.
    ''' </summary>
    Public Function FindName(ByVal Id As Long) As String
        Dim Nombre As String = StringTable.GetText(63444)
        If Id > 0 Then
            Dim Orden As String = StringTable.GetText(104822) & Id
            Dim Dr As DataTableReader = Connection2.ConsultaBD_DataTableReader(Orden)
            If Dr.Read Then
                Nombre = IIf(IsDBNull(Dr(StringTable.GetText(13605))), StringTable.GetText(63444), Dr(StringTable.GetText(13605)))
            End If
            Dr.Close()
        End If
        Return Nombre
    End Function

    ''' <summary>
    ''' Returns 0 for an Id of 0 or below, a missing row or a DBNull amount. An overload that takes
    ''' a connection reads Salones instead.
    ''' </summary>
    Public Function GetAmountById(ByVal Id As Long) As Double
        Dim Importe As Double = 0
        If Id > 0 Then
            Dim Orden As String = StringTable.GetText(104903) & Id
            Dim Dr As DataTableReader = Connection2.ConsultaBD_DataTableReader(Orden)
            If Dr.Read Then
                Importe = IIf(IsDBNull(Dr(StringTable.GetText(954))), 0, Dr(StringTable.GetText(954)))
            End If
            Dr.Close()
        End If
        Return Importe
    End Function

    ''' <summary>
    ''' Returns 0 for a Numero of 0 or below, a missing row or a DBNull balance.
    ''' </summary>
    Public Function GetBalanceById(ByVal Numero As Long) As Double
        Dim Saldo As Double = 0
        If Numero > 0 Then
            Dim Orden As String = StringTable.GetText(104986) & Numero
            Dim Dr As DataTableReader = Connection2.ConsultaBD_DataTableReader(Orden)
            If Dr.Read Then
                Saldo = IIf(IsDBNull(Dr(StringTable.GetText(105152))), 0, Dr(StringTable.GetText(105152)))
            End If
            Dr.Close()
        End If
        Return Saldo
    End Function

    ''' <summary>
    ''' Fills both ByRef outputs, then composes the returned text. With no row, Valor is 0, Texto is
    ''' the default text and the result is an empty string. An empty first column is replaced by
    ''' fallback text, and Valor is then appended between two fixed pieces.
    ''' </summary>
    Public Function LoadCurrentSettings(ByRef Valor As Double, ByRef Texto As String) As String
        Dim Resultado As String = ""
        Texto = StringTable.GetText(59470)
        Valor = 0
        Dim Dr As DataTableReader = Connection2.ConsultaBD_DataTableReader(StringTable.GetText(102359))
        If Dr.Read Then
            Resultado = IIf(IsDBNull(Dr(StringTable.GetText(9402))), "", Dr(StringTable.GetText(9402)))
            If Len(Resultado) = 0 Then Resultado = StringTable.GetText(56487)
            Valor = IIf(IsDBNull(Dr(StringTable.GetText(9391))), 0, Dr(StringTable.GetText(9391)))
            Texto = IIf(IsDBNull(Dr(StringTable.GetText(9413))), StringTable.GetText(59470), Dr(StringTable.GetText(9413)))
            Resultado = Resultado & StringTable.GetText(4115) & Valor & StringTable.GetText(16155)
        End If
        Dr.Close()
        Return Resultado
    End Function

    ''' <summary>
    ''' Returns the text column of the first row of a fixed query, or an empty string when there is
    ''' no row or the value is DBNull.
    ''' </summary>
    Public Function GetLastValue() As String
        Dim Resultado As String = ""
        Dim Dr As DataTableReader = Connection2.ConsultaBD_DataTableReader(StringTable.GetText(105179))
        If Dr.Read Then
            If Not IsDBNull(Dr(StringTable.GetText(9413))) Then
                Resultado = Dr(StringTable.GetText(9413))
            End If
        End If
        Dr.Close()
        Return Resultado
    End Function

    ''' <summary>
    ''' For a non-empty NumFactura, reads the client code and counter stored for CurrentRecordId. It
    ''' writes one record keyed by the code plus the formatted counter, keeps that key in
    ''' LastRecordKey, then saves counter + 1 so the next call gets a new number.
    ''' </summary>
    Public Sub AppendNextRecord(ByVal NumFactura As String)
        Dim Dr As DataTableReader
        Dim CodigoClienteAlbaran As String
        Dim NumAlbaranCliente As Long
        Dim Orden As String
        If NumFactura <> "" Then
            Dr = Connection2.ConsultaBD_DataTableReader(StringTable.GetText(105302) & CurrentRecordId)
            If Dr.Read Then
                CodigoClienteAlbaran = IIf(IsDBNull(Dr(StringTable.GetText(105385))), "", Dr(StringTable.GetText(105385)))
                NumAlbaranCliente = IIf(IsDBNull(Dr(StringTable.GetText(105412))), -1, Dr(StringTable.GetText(105412)))
            End If
            Dr.Close()
            ' Both a non-empty code and a counter above 0 are needed; a DBNull counter reads as -1
            ' and so writes nothing.
            If CodigoClienteAlbaran <> "" And NumAlbaranCliente > 0 Then
                Orden = StringTable.GetText(105431)
                Orden = Orden & StringTable.GetText(105563) & NumFactura & StringTable.GetText(25646) & CodigoClienteAlbaran & Format(NumAlbaranCliente, StringTable.GetText(105582)) & StringTable.GetText(26454) & NumAlbaranCliente & StringTable.GetText(48104) & CurrentRecordId & StringTable.GetText(11494)
                Connection2.GrabacionBD(Orden)
                ' Example: code C with counter 41 gives a key of C followed by 41 in the
                ' StringTable pattern, and 42 is stored for the next call.
                LastRecordKey = CodigoClienteAlbaran & Format(NumAlbaranCliente, StringTable.GetText(105582))
                NumAlbaranCliente = NumAlbaranCliente + 1
                Dim Resultado As Integer = Connection2.Update_BD_Local(StringTable.GetText(105599), StringTable.GetText(105626) & NumAlbaranCliente & StringTable.GetText(4143), "", False, StringTable.GetText(105651) & CurrentRecordId, False, "", "", "", -1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Calls IsAvailable back to back, up to 100 times, and stops as soon as it reports the
    ''' document free. The caller is not told whether it returned because the document was free or
    ''' because the attempts ran out.
    ''' </summary>
    Public Sub WaitUntilAvailable(ByVal Documento As String)
        Dim Intentos As Long = 0
        Do While Not IsAvailable(Documento) And Intentos < 100
            Intentos = Intentos + 1
        Loop
    End Sub

    ''' <summary>
    ''' True when the query built around Documento returns no row; any returned row makes it False.
    ''' </summary>
    Public Function IsAvailable(ByVal Documento As String) As Boolean
        Dim Libre As Boolean
        Dim Orden As String = StringTable.GetText(105664) & Documento & StringTable.GetText(105775)
        Dim Dr As DataTableReader = Connection2.ConsultaBD_DataTableReader(Orden)
        Libre = True
        If Dr.Read Then Libre = False
        Dr.Close()
        Return Libre
    End Function

End Module
End Namespace
