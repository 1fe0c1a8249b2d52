' Builds document numbers from a province code, the current day, month and two-digit year, a
' series and an office code, followed by the last three digits of a running number from
' Utilidades1. GenerateNumber reads a stored date for the series and office from the province
' table and may build the date part from that date instead of today. The module also opens an OLE
' DB connection to a local Access file and checks whether the internet can be reached.
Imports Utilidades

Namespace Numbering
Module DocumentNumbering
    ''' <summary>
    ''' Two-digit codes matching the values TranslateCode returns.
    ''' </summary>
    Friend Const Code01 As String = "01"
    Friend Const Code02 As String = "02"
    Friend Const Code03 As String = "03"
    Friend Const Code04 As String = "04"
    Friend Const Code05 As String = "05"
    Friend Const Code06 As String = "06"
    Friend Const Code07 As String = "07"
    Friend Const Code08 As String = "08"
    Friend Const Code09 As String = "09"
    Friend Const Code10 As String = "10"
    Friend Const Code11 As String = "11"
    Friend Const Code13 As String = "13"
    Friend Const Code14 As String = "14"
    Friend Const Code15 As String = "15"
    Friend Const Code18 As String = "18"
    Friend Const Code19 As String = "19"
    Friend Const Code25 As String = "25"
    Friend Const Code26 As String = "26"
    Friend Const Code27 As String = "27"
    Friend Const Code28 As String = "28"
    Friend Const Code29 As String = "29"

    ''' <summary>
    ''' Matching is exact and case-sensitive, accents included, so "madrid" or "MALAGA" fall through
    ''' and return an empty string.
    ''' </summary>
    Friend Function TranslateCode(ByVal provincia As String) As String
        Dim salida As String = ""
        Select Case provincia
            Case "ÁLAVA" : salida = "01"
            Case "ALBACETE" : salida = "02"
            Case "ALICANTE" : salida = "03"
            Case "ALMERÍA" : salida = "04"
            Case "ÁVILA" : salida = "05"
            Case "BADAJOZ" : salida = "06"
            Case "ALEARES/ILLES BALEARS" : salida = "07"
            Case "BARCELONA" : salida = "08"
            Case "BURGOS" : salida = "09"
            Case "CÁCERES" : salida = "10"
            Case "CÁDIZ" : salida = "11"
            Case "CIUDAD REAL" : salida = "13"
            Case "CÓRDOBA" : salida = "14"
            Case "CORUÑA,(A)" : salida = "15"
            Case "GRANADA" : salida = "18"
            Case "GUADALAJARA" : salida = "19"
            Case "LLEIDA" : salida = "25"
            Case "RIOJA (LA)" : salida = "26"
            Case "LUGO" : salida = "27"
            Case "MADRID" : salida = "28"
            Case "MÁLAGA" : salida = "29"
        End Select
        Return salida
    End Function

    Friend Function GenerateNumber(ByVal provincia As String, ByVal serie As String, ByVal codoficinadac As String, ByVal bd As Utilidades.ConexionBD) As String
        Dim resultado As String = ""
        Dim bder As Boolean
        'Obtenemos el día del mes y el mes en curso, y el año en curso
        Dim DiaMes As String
        Dim MesAño As String
        'Obtenemos el dia del mes
        DiaMes = DateTime.Now.Day

        'Obtenemos el mes en el que nos encontramos
        MesAño = DateTime.Now.Month

        'Obtenemos el año en el que nos encontramos
        Dim año As String
        ' Substring(2) keeps the last two digits of a four-digit year.
        año = DateTime.Now.Year.ToString.Substring(2)
        ' Pads single-digit values so that day 7 becomes "07", which keeps every date part two
        ' characters wide.
        If DiaMes.Length = 1 Then DiaMes = "0" & DiaMes
        If MesAño.Length = 1 Then MesAño = "0" & MesAño

        ' For MADRID on day 5 of month 3, series "A" and office "12", this gives "28" "05" "A"
        ' "03" "12" followed by the two-digit year.
        resultado = TranslateCode(provincia) & DiaMes & serie & MesAño & codoficinadac & año

        ' Codigo is the series followed by the office code; single quotes are doubled so they
        ' cannot end the SQL literal early.
        Dim reader As DataTableReader = bd.ConsultaBD_DataTableReader("SELECT [Columna 11] FROM [Base de datos provincias] WHERE Codigo='" & Replace(serie, "'", "''") & Replace(codoficinadac, "'", "''") & "'")
        If reader.Read Then
            'Buscamos el _Fecha_ultimo_num
            Dim FechaUltimoNum As Date

            If IsDBNull(reader.Item("Columna 11")) Then
                bder = True
                FechaUltimoNum = Date.Now
            Else
                FechaUltimoNum = CDate(reader.Item("Columna 11"))
            End If

            ' The stored date replaces today's date only when today is before it and also after
            ' that date shifted by ConstantesCommon.Fecha_ultimo_num days.
            If Date.Now.Date < FechaUltimoNum.Date And Date.Now.Date > FechaUltimoNum.AddDays(ConstantesCommon.Fecha_ultimo_num).Date Then
                DiaMes = FechaUltimoNum.Day
                MesAño = FechaUltimoNum.Month
                año = FechaUltimoNum.Year.ToString.Substring(2)
                If DiaMes.Length = 1 Then DiaMes = "0" & DiaMes
                If MesAño.Length = 1 Then MesAño = "0" & MesAño

                resultado = TranslateCode(provincia) & DiaMes & serie & MesAño & codoficinadac & año

            Else
                bder = False
            End If

            ' When set, writes today's date into Columna 11 of the row matched by the same series
            ' and office code.
            If bder = True Then
                Dim Condiciones As String
                Dim Valores As String
                ' CStr formats the date with the current culture's settings.
                Condiciones = "[Columna 11]='" & CStr(DateTime.Now.Date) & "'"
                Valores = "select * FROM [Base de datos provincias] WHERE Codigo='" & Replace(serie, "'", "''") & Replace(codoficinadac, "'", "''") & "'"
                bd.Update_BD_Local("[Base de datos provincias]", Condiciones, "", True, Valores, False, "", "", "", 0)
            End If
        End If

        Dim utili As New Utilidades.Utilidades1(bd, serie, codoficinadac, provincia, "")
        ' Right keeps at most the last three characters, so 1234 becomes "234", and a short value
        ' such as 7 stays "7" without padding.
        resultado &= Right(CStr(utili.numeroActual("")), 3)
        Return resultado
    End Function

    Friend Sub OpenConnection(ByRef connn As OleDb.OleDbConnection)
        ' The relative file name is resolved against the process's current directory.
        Dim conne = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=Bd.mdb"
        connn = New OleDb.OleDbConnection(conne)
        ' If Open throws, connn is still assigned but stays closed, so callers should check its
        ' State.
        Try
            connn.Open()
        Catch ex As Exception

        End Try
    End Sub

    Friend Function IsInternetReachable() As Boolean
        Dim conectado As Boolean = False
        Try
            ' The ping is tried only when a network is available, and it waits up to 150
            ' milliseconds; any exception leaves the result False.
            If My.Computer.Network.IsAvailable = True Then
                If My.Computer.Network.Ping("www.google.es", 150) = True Then
                    conectado = True
                End If
            End If
        Catch ex As Exception

        End Try

        Return conectado
    End Function

End Module
End Namespace
