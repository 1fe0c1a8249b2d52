' Builds a fixed-order record string from database state and text-table lookups, and adds helpers
' that check the network and name a database connection. BuildRecordLine drives the flow.
' ObtenerFechaLectura supplies a two-digit day, month and year from EWAS_Config. MapCodeName and
' ObtenerServidor turn the FICHERO code into text-table entries. ReadSplitRecord reads a stored
' value, which FormatearCodigo pads and joins. LiteralSQL escapes each user-plus-token key that
' goes into a quoted query literal.
Imports System.IO

Namespace App.Core
Module AppHelpers

#Region "Variables generales"
    Friend CachedValue As String
#End Region

#Region "Constantes"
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
#End Region

    Friend PendingValue As String = ""

    ''' <summary>
    ''' Returns the textos_SQL entry for a known FICHERO code, or an empty string when the code
    ''' matches no case; VPS_SMSO_G and VPS_SPD_G share one entry.
    ''' </summary>
    Friend Function MapCodeName(ByVal FICHERO As String) As String
        MapCodeName = ""

        Select Case FICHERO
            Case VPS_EWA_I
                MapCodeName = textos_SQL("5")
            Case VPS_EWA_S
                MapCodeName = textos_SQL("6")
            Case VPS_EWA_K
                MapCodeName = textos_SQL("7")
            Case VPS_EWA_N
                MapCodeName = textos_SQL("8")
            Case VPS_EWA_O
                MapCodeName = textos_SQL("9")
            Case VPS_RROO_I
                MapCodeName = textos_SQL("10")
            Case VPS_SGS_G
                MapCodeName = textos_SQL("11")
            Case VPS_OSTR_G
                MapCodeName = textos_SQL("12")
            Case VPS_FRC_S
                MapCodeName = textos_SQL("13")
            Case VPS_AMP_K
                MapCodeName = textos_SQL("14")
            Case VPS_EVAL_E
                MapCodeName = textos_SQL("15")
            Case VPS_EAT_S
                MapCodeName = textos_SQL("16")
            Case VPS_MYCL_G
                MapCodeName = textos_SQL("17")
            Case VPS_DOMA_G
                MapCodeName = textos_SQL("18")
            Case VPS_STLE_G
                MapCodeName = textos_SQL("19")
            Case VPS_SMSO_G, VPS_SPD_G
                MapCodeName = textos_SQL("20")
            Case VPS_EGTY_G
                MapCodeName = textos_SQL("22")
            Case VPS_EASA_G
                MapCodeName = textos_SQL("23")
            Case VPS_EASA_Z
                MapCodeName = textos_SQL("24")
            Case VPS_CPCX_G
                MapCodeName = textos_SQL("25")
            Case VPS_CPCX_S
                MapCodeName = textos_SQL("26")
        End Select
    End Function
    ''' <summary>
    ''' The pieces are joined in this order: day, mapped file text, padded hash, month, user and
    ''' token, year, serial, server. An unknown FICHERO adds empty strings from MapCodeName and
    ''' ObtenerServidor instead of failing. ObtenerFechaLectura may write to the database before
    ''' anything is returned.
    ''' </summary>
    Public Function BuildRecordLine(ByVal FICHERO As String, ByVal USUARIO As String, ByVal TOKEN As String, ByVal CONEXION As Utilidades.ConexionBD) As String
        Dim DIA As String = ""
        Dim MES As String = ""
        Dim SHORT_YEAR As String = ""

        'Obtener fecha de la última lectura
        ObtenerFechaLectura(CONEXION, USUARIO, TOKEN, DIA, MES, SHORT_YEAR)

        'Obtengo número secuencia actualización FICHERO
        Dim FICHERO_SQL As String = MapCodeName(FICHERO)

        'Obtengo hash
        Dim hash As String = FormatearCodigo(ReadSplitRecord(CONEXION, USUARIO & TOKEN, FICHERO))

        'Obtengo número de serie de la licencia
        Dim LICENSE As New Utilidades.Utilidades1(CONEXION, USUARIO, TOKEN, FICHERO, "")
        ' Right keeps the last five characters, and a shorter value is kept whole, so the serial
        ' part can be shorter than five characters.
        Dim SERIAL As String = Right(CStr(LICENSE.numeroActual("301")), 5)


        'Obtengo servidor activo
        Dim BDACTIVA As String = ObtenerServidor(FICHERO)

        'Devuelve info concatenada
        Return DIA & FICHERO_SQL & hash & MES & USUARIO & TOKEN & SHORT_YEAR & SERIAL & BDACTIVA
    End Function
    ''' <summary>
    ''' Only some of MapCodeName's codes have a server entry; any other FICHERO, such as VPS_SGS_G,
    ''' gives an empty string, which BuildRecordLine appends unchanged.
    ''' </summary>
    Private Function ObtenerServidor(ByVal FICHERO As String) As String
        ObtenerServidor = ""

        Select Case FICHERO
            Case VPS_EWA_I
                ObtenerServidor = textos_General("1000")
            Case VPS_EWA_S
                ObtenerServidor = textos_General("1001")
            Case VPS_EWA_O
                ObtenerServidor = textos_General("1004")
            Case VPS_RROO_I
                ObtenerServidor = textos_General("1005")
            Case VPS_OSTR_G
                ObtenerServidor = textos_General("1007")
            Case VPS_FRC_S
                ObtenerServidor = textos_General("1008")
            Case VPS_AMP_K
                ObtenerServidor = textos_General("1009")
            Case VPS_EVAL_E
                ObtenerServidor = textos_General("1010")
            Case VPS_EAT_S
                ObtenerServidor = textos_General("1011")
            Case VPS_EGTY_G
                ObtenerServidor = textos_General("1017")
            Case VPS_EASA_G
                ObtenerServidor = textos_General("1018")
            Case VPS_EASA_Z
                ObtenerServidor = textos_General("1019")
            Case VPS_CPCX_G
                ObtenerServidor = textos_General("1020")
            Case VPS_CPCX_S
                ObtenerServidor = textos_General("1021")
        End Select
    End Function

    ''' <summary>
    ''' True only when the network is reported available and the textos_General host answers a ping
    ''' within 100 ms; a ping exception is swallowed and leaves the result False.
    ''' </summary>
    Friend Function IsNetworkOnline() As Boolean
        IsNetworkOnline = False
        Try
            If My.Computer.Network.IsAvailable Then
                If My.Computer.Network.Ping(textos_General("109"), 100) Then
                    IsNetworkOnline = True
                End If
            End If
        Catch ex As Exception
            'Error pues salida
        End Try
    End Function

    Private Sub ObtenerFechaLectura(ByVal CONEXION As Utilidades.ConexionBD, ByVal USUARIO As String, ByVal TOKEN As String, ByRef DIA As String, ByRef MES As String, ByRef SHORT_YEAR As String)

        Dim contLectura As Boolean = False

        'Compruebo cuándo se ejecutó por última vez
        Dim fecha As Date = Date.Now
        Dim OLEBD_datareader As OleDb.OleDbDataReader
        ' The key is the user and token joined together, with quotes doubled by LiteralSQL so it
        ' stays inside the quoted literal.
        OLEBD_datareader = CONEXION.ConsultaBD("SELECT * FROM EWAS_Config WHERE Usuario = '" & LiteralSQL(USUARIO & TOKEN) & "' ")
        ' With no matching row, contLectura stays False, nothing is written, and the date parts
        ' come from the current moment.
        If OLEBD_datareader.Read() Then
            ' A null date column leads to today's date being written below.
            If IsDBNull(OLEBD_datareader(textos_SQL("29"))) Then
                'Salgo con la fecha de hoy
                contLectura = True
            Else
                ' When this branch does not set contLectura, the returned day, month and year come
                ' from this stored date rather than from today.
                fecha = CDate(OLEBD_datareader(textos_SQL("29")))
                If Date.Now.Date < fecha.Date And Date.Now.Date > fecha.AddDays(1).Date Then
                    contLectura = True
                End If
            End If
        End If
        ' The reader is closed before any write, so GrabacionBD does not run while this query's
        ' reader is still open.
        OLEBD_datareader.Close()

        If contLectura Then
            'Opero en la BD
            fecha = Date.Now
            ' The update text is two textos_General pieces around today's date and the escaped
            ' key, closed by a trailing quote. The date is turned into text by the default
            ' conversion, which depends on the current culture.
            CONEXION.GrabacionBD(textos_General("24") & Date.Now.Date & textos_General("26") & LiteralSQL(USUARIO & TOKEN) & "' ")
        End If


        DIA = CStr(fecha.Day)
        MES = CStr(fecha.Month)
        ' Substring(2) on a four-digit year keeps its last two digits.
        SHORT_YEAR = fecha.Year.ToString.Substring(2)
        ' Day and month are padded to two characters with the textos_General("0") prefix, so day 5
        ' gets the prefix and day 15 stays as is.
        If DIA.Length = 1 Then DIA = textos_General("0") & DIA
        If MES.Length = 1 Then MES = textos_General("0") & MES

    End Sub

    ''' <summary>
    ''' Doubles each single quote, so a'b becomes a''b and can sit inside a quoted SQL literal;
    ''' Nothing becomes an empty string.
    ''' </summary>
    Private Function LiteralSQL(ByVal valor As String) As String
        If valor Is Nothing Then Return ""
        Return valor.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Splits on the textos_General("7") separator and joins the first three parts with no
    ''' separator, adding the textos_General("0") prefix to any one-character part. Parts after the
    ''' third are dropped and empty parts stay empty. Input with fewer than two separators,
    ''' including an empty string, throws on the missing index.
    ''' </summary>
    Private Function FormatearCodigo(ByVal valor As String) As String
        Dim parte1 As String = Split(valor, textos_General("7"))(0)
        Dim parte2 As String = Split(valor, textos_General("7"))(1)
        Dim parte3 As String = Split(valor, textos_General("7"))(2)
        If Len(parte1) = 1 Then parte1 = textos_General("0") & parte1
        If Len(parte2) = 1 Then parte2 = textos_General("0") & parte2
        If Len(parte3) = 1 Then parte3 = textos_General("0") & parte3
        Return parte1 & parte2 & parte3
    End Function

    ''' <summary>
    ''' Returns the textos_SQL("32") column of the row found by CLAVE, reshaped into three
    ''' separator-joined parts for FormatearCodigo. A value without the separator comes back
    ''' unchanged, and no row gives an empty string.
    ''' </summary>
    Public Function ReadSplitRecord(ByVal CONEXION As Utilidades.ConexionBD, ByVal CLAVE As String, ByVal FICHERO As String) As String
        Dim cadenaS As String = ""
        Dim OLEBD_datareader As OleDb.OleDbDataReader
        OLEBD_datareader = CONEXION.ConsultaBD(textos_SQL("28") & LiteralSQL(CLAVE) & "' ")
        If OLEBD_datareader.Read Then
            cadenaS = OLEBD_datareader(textos_SQL("32")).ToString
            If cadenaS.Contains(textos_General("7")) = True Then
                ' For 20 characters, this takes the first 9, then characters 10 and 11 (Mid counts
                ' from 1), then the last 9, so 9 + 2 + 9 covers the whole value.
                If cadenaS.Length = 20 Then
                    cadenaS = cadenaS.Substring(0, 9) & textos_General("7") & Mid(CStr(OLEBD_datareader(textos_SQL("32"))), 10, 2) & textos_General("7") & OLEBD_datareader(textos_SQL("32")).ToString.Substring(OLEBD_datareader(textos_SQL("32")).ToString.Length - 9)
                ElseIf cadenaS.Length = 15 Then
                    ' Contains matches the code anywhere in FICHERO. A match keeps the last 4
                    ' characters, so 9 + 2 + 4 covers all 15; otherwise only the last 2 are kept,
                    ' and characters 12 and 13 are dropped.
                    If FICHERO.Contains(VPS_SGS_G) Then
                        cadenaS = cadenaS.Substring(0, 9) & textos_General("7") & Mid(CStr(OLEBD_datareader(textos_SQL("32"))), 10, 2) & textos_General("7") & OLEBD_datareader(textos_SQL("32")).ToString.Substring(OLEBD_datareader(textos_SQL("32")).ToString.Length - 4)
                    Else
                        cadenaS = cadenaS.Substring(0, 9) & textos_General("7") & Mid(CStr(OLEBD_datareader(textos_SQL("32"))), 10, 2) & textos_General("7") & OLEBD_datareader(textos_SQL("32")).ToString.Substring(OLEBD_datareader(textos_SQL("32")).ToString.Length - 2)
                    End If
                Else
                    ' Any other length takes the first 9, the two characters starting four from
                    ' the end, and the last 2; for a 13-character value that is characters 1–9,
                    ' 10–11 and 12–13. Values shorter than 9 characters make Substring throw.
                    cadenaS = OLEBD_datareader(textos_SQL("32")).ToString.Substring(0, 9) & textos_General("7") & OLEBD_datareader(textos_SQL("32")).ToString.Substring(OLEBD_datareader(textos_SQL("32")).ToString.Length - 4).Substring(0, 2) & textos_General("7") & OLEBD_datareader(textos_SQL("32")).ToString.Substring(OLEBD_datareader(textos_SQL("32")).ToString.Length - 2)
                End If
            End If
        End If
        Return cadenaS
    End Function

    ''' <summary>
    ''' Starts from the data source's file name, cut at the first textos_General("7") separator. It
    ''' switches to the connection's Database property when the lower-cased connection string
    ''' contains textos_General("50") or textos_General("51"), and upper-cases the result either
    ''' way.
    ''' </summary>
    Public Function GetDatabaseName(ByVal CONEXION As OleDb.OleDbConnection) As String
        GetDatabaseName = ""

        GetDatabaseName = Split(Path.GetFileName(CONEXION.DataSource), textos_General("7"))(0)

        If LCase(CONEXION.ConnectionString).Contains(textos_General("50")) Or LCase(CONEXION.ConnectionString).Contains(textos_General("51")) Then
            GetDatabaseName = CONEXION.Database
        End If

        Return UCase(GetDatabaseName)

    End Function


End Module
End Namespace
