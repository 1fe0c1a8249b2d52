''' <summary>
''' Wraps an open OleDb connection and builds and runs SQL on it. The static openers pick a
''' database, open it and pass the live connection to the constructor, which records the system
''' decimal separator and whether the connection string names an "ini tienda" or "ini final" source;
''' all later calls read these fields. Reads go through ConsultaBD, ConsultaBD_DataTableReader or
''' ConsultaBD_DataTable. Writes go through GrabacionBD. Insert_BD_Local and Update_BD_Local
''' normalise a field list with CamposConSeparador, split it into names and values, and quote each
''' value by the column type read from a SELECT * schema fill. They can also log an incidence row,
''' and can append the final SQL to a migration file.
''' </summary>
Public Class ConexionBD
    ''' <summary>
    ''' Punto de entrada
    ''' </summary>
    ''' <param name="Conexion"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal Conexion As OleDb.OleDbConnection)
        ' _conexion must be assigned before obtenerNombreBD runs, because that method reads its
        ' DataSource, Database and ConnectionString.
        _conexion = Conexion
        '// Guardamos el separador decimal del sistema
        separadorDecimal = Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator
        ' The test runs on the lower-cased connection string, so "INI Tienda" and "ini tienda"
        ' both switch the instance into text mode, which changes how every query is prepared.
        If LCase(Conexion.ConnectionString).Contains("ini tienda") = True Or LCase(Conexion.ConnectionString).Contains("ini final") = True Then esConexionTexto = True
        ' The name is computed once here and kept for the life of the instance.
        nombreBD = obtenerNombreBD()
    End Sub

#Region "Propiedades"
    ''' <summary>
    ''' The open connection that every query, adapter and schema fill in this class runs on; the
    ''' class does not close it.
    ''' </summary>
    Public Property _conexion As OleDb.OleDbConnection
    ''' <summary>
    ''' Separador de decimales del sistema
    ''' </summary>
    ''' <remarks></remarks>
    Dim separadorDecimal As String
    ''' <summary>
    ''' Indica si la conexión es text o no
    ''' </summary>
    Private esConexionTexto As Boolean = False
    ''' <summary>
    ''' Upper-cased base name that obtenerNombreBD returns, e.g. "TPV WINDOWS" for a source file
    ''' "Tpv Windows.mde".
    ''' </summary>
    Dim nombreBD As String
#End Region

    ''' <summary>
    ''' Asks the user for a database name, maps known spellings to a base name, opens the connection
    ''' and returns a wrapper. It returns Nothing when the answer is empty or the open fails, so
    ''' callers must check for Nothing.
    ''' </summary>
    Public Shared Function AbrirConexion() As ConexionBD

        Dim esTpv As Boolean = False
        Dim nombreBase As String = ""
        Dim respuesta As String

        respuesta = InputBox("Introduzca nombre de base de datos [Tpv,Ini no final,Ini FINAL,Ini Tienda,Tpv PRUEBA,bar,BAckoffice]", "Base de datos")
        Dim cadenaConexion As String = ""
        Dim indice As Long
        indice = -1
        ' The cases match the trimmed text exactly, so only the listed spellings are mapped. Any
        ' other non-empty answer is used as the base name as typed, and Cancel gives "", which
        ' falls through to Nothing.
        Select Case Trim(respuesta)
            Case "TPV" : nombreBase = "POST" : esTpv = True
            Case "Ini no Final" : nombreBase = "INI no final"
            Case "len" : nombreBase = "INI no final"
            Case "Tpv" : nombreBase = "POST"
            Case "Ini FINAL" : nombreBase = "INI final"
            Case "Ini Final" : nombreBase = "INI final"
            Case "Ini Tienda" : nombreBase = "INI tienda"
            Case "Ini Tienoa" : nombreBase = "INI tienda"
            Case "TPV PRUEBA" : nombreBase = "INI prueba"
            Case "Bar" : nombreBase = "bar"
            Case "Backoffice" : nombreBase = "backoffice"
            Case "BAckoffice" : nombreBase = "backoffice"
            Case "Tpv PRUEBA" : nombreBase = "INI prueba"
            Case "bar" : nombreBase = "bar"
            Case "Ini tienda" : nombreBase = "INI tienda"
            Case Else
                nombreBase = respuesta
        End Select

        ' An empty base name skips the open and reaches the final Return Nothing.
        If nombreBase.Length > 0 Then
            cadenaConexion = "OleDB;Database=" & nombreBase & ";"
            ' Only the "TPV" answer sets esTpv, and in that case this string replaces the one
            ' built above.
            If esTpv Then cadenaConexion = "Data Source=Tpv Windows.mde;Jet OLEDB:Database Password=" & nombreBase & vbCrLf
            Dim conexion As New OleDb.OleDbConnection(cadenaConexion)
            ' Any exception from Open is swallowed and reported only as a Nothing result, so the
            ' caller learns that the open failed but not why.
            Try
                conexion.Open() '// Abrimos la conexión
                Return New ConexionBD(conexion)
            Catch ex As Exception
                Return Nothing
            End Try
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Opens a data source named by tipoPrograma inside the application's startup folder. With
    ''' tipoPrograma "x.mdb" and startup folder C:\App, the string is "Data Source=C:\App\x.mdb;".
    ''' An empty name or a failed Open gives Nothing.
    ''' </summary>
    Public Shared Function AbrirConexionXTipoPrograma(ByVal tipoPrograma As String) As ConexionBD
        Dim cadenaConexion As String = ""
        Dim indice As Long
        indice = -1
        If tipoPrograma.Length > 0 Then
            cadenaConexion = "Data Source=" & System.Windows.Forms.Application.StartupPath & "\" & tipoPrograma & ";"
            Dim conexion As New OleDb.OleDbConnection(cadenaConexion)
            Try
                conexion.Open() '// Abrimos la conexión
                Return New ConexionBD(conexion)
            Catch ex As Exception
                Return Nothing
            End Try
        End If
        Return Nothing
    End Function
#Region "Accesos a la base de datos"

    ''' <summary>
    ''' Runs a query and returns its open reader, or Nothing if the command throws, because both
    ''' catch blocks are empty. In text mode the query is first rewritten with the same four
    ''' replacements that the other access methods use.
    ''' </summary>
    Public Function ConsultaBD(ByVal consulta As String) As OleDb.OleDbDataReader
        Dim lector As OleDb.OleDbDataReader = Nothing
        '// Si es text hacemos un trabajo previo
        If esConexionTexto Then
            consulta = consulta.Replace("INTO ", "'")
            consulta = consulta.Replace("UPDATE ", "UPDATE FROM ")
            '// Para ini final y tienda
            consulta = Text.RegularExpressions.Regex.Replace(consulta, "dbo.fnc_formato_numerico", "", Text.RegularExpressions.RegexOptions.IgnoreCase)
            consulta = Text.RegularExpressions.Regex.Replace(consulta, "LEN", "len", Text.RegularExpressions.RegexOptions.IgnoreCase)
        End If

        Dim comando As New OleDb.OleDbCommand
        ' Even when the constructor throws, comando still holds the empty command created above,
        ' so the Dispose below has an object to release.
        Try
            comando = New OleDb.OleDbCommand(consulta, _conexion)
            lector = comando.ExecuteReader
        Catch ex As OleDb.OleDbException
        Catch e As Exception
        End Try
        ' The command is disposed once ExecuteReader has returned, and the reader is handed back
        ' to the caller.
        If Not comando Is Nothing Then comando.Dispose()
        Return lector
    End Function

    ''' <summary>
    ''' Fills a DataTable from the query, binding each extra argument to a "?" placeholder in order,
    ''' and returns a DataTableReader over the rows. When the query fails it returns Nothing, so
    ''' callers that call Read directly must first get a non-null result.
    ''' </summary>
    Public Function ConsultaBD_DataTableReader(ByVal consulta As String, ByVal ParamArray valores() As Object) As DataTableReader
        Dim lector As DataTableReader = Nothing

        '// Si es text hacemos un trabajo previo
        If esConexionTexto Then
            consulta = consulta.Replace("INTO ", "'")
            consulta = consulta.Replace("UPDATE ", "UPDATE FROM ")
            '// Para ini final y tienda
            consulta = Text.RegularExpressions.Regex.Replace(consulta, "dbo.fnc_formato_numerico", "", Text.RegularExpressions.RegexOptions.IgnoreCase)
            consulta = Text.RegularExpressions.Regex.Replace(consulta, "LEN", "len", Text.RegularExpressions.RegexOptions.IgnoreCase)
        End If

        ' The adapter opens the connection for Fill only if it is closed, and leaves an already
        ' open connection as it was.
        Try
            Using adp As New Data.OleDb.OleDbDataAdapter(consulta, _conexion)
                Parametros(adp.SelectCommand, valores)
                Using dt As New DataTable()
                    Dim filas As Integer = adp.Fill(dt)
                    lector = dt.CreateDataReader()
                End Using
            End Using
        Catch ex As OleDb.OleDbException
            ' Only text-mode connections show the OleDb error to the user; in any other mode, and
            ' for non-OleDb exceptions, the failure is silent and the result is Nothing.
            If esConexionTexto Then
                Dim respuesta As MsgBoxResult = MsgBox("MENSAJE PARA PROGRAMACIÓN" & vbCrLf & vbCrLf & "La consulta " & consulta & " da error" & vbCrLf & "Descripción del error: " & ex.ToString & vbCrLf & "Número de error:" & CStr(ex.ErrorCode), MsgBoxStyle.Information, "ATENCIÓN PROGRAMADOR")
            End If
        Catch e As Exception
        End Try
        Return lector
    End Function


    ''' <summary>
    ''' Same preparation and parameter binding as ConsultaBD_DataTableReader, but returns the filled
    ''' table. The result is Nothing only if the failure happens before the table is created; if
    ''' Fill fails, an empty or partly filled table is returned.
    ''' </summary>
    Public Function ConsultaBD_DataTable(ByVal consulta As String, ByVal ParamArray valores() As Object) As DataTable
        Dim tabla As DataTable = Nothing

        '// Si es text hacemos un trabajo previo
        If esConexionTexto Then
            consulta = consulta.Replace("INTO ", "'")
            consulta = consulta.Replace("UPDATE ", "UPDATE FROM ")
            '// Para ini final y tienda
            consulta = Text.RegularExpressions.Regex.Replace(consulta, "dbo.fnc_formato_numerico", "", Text.RegularExpressions.RegexOptions.IgnoreCase)
            consulta = Text.RegularExpressions.Regex.Replace(consulta, "LEN", "len", Text.RegularExpressions.RegexOptions.IgnoreCase)
        End If

        Try
            Dim adaptador As New Data.OleDb.OleDbDataAdapter(consulta, _conexion)
            Parametros(adaptador.SelectCommand, valores)
            tabla = New DataTable()
            Dim filas As Integer = adaptador.Fill(tabla)
        Catch ex As OleDb.OleDbException
        Catch e As Exception
        End Try
        ' A caller cannot tell a failed query from a query that returns no rows when it gets back
        ' an empty table.
        Return tabla
    End Function

    ''' <summary>
    ''' Realiza una grabación en la BD
    ''' </summary>
    ''' <param name="consulta"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GrabacionBD(ByVal consulta As String, ByVal ParamArray valores() As Object) As Integer
        ' Starts at 0 and is returned as 0 when execution throws, because the errors are
        ' swallowed; a caller that tests for rows affected therefore sees failure as "nothing
        ' changed".
        Dim registros As Integer = 0
        '// Si es text hacemos un trabajo previo
        If esConexionTexto Then
            consulta = consulta.Replace("INTO ", "'")
            consulta = consulta.Replace("UPDATE ", "UPDATE FROM ")
            '// Para ini final y tienda
            consulta = Text.RegularExpressions.Regex.Replace(consulta, "dbo.fnc_formato_numerico", "", Text.RegularExpressions.RegexOptions.IgnoreCase)
            consulta = Text.RegularExpressions.Regex.Replace(consulta, "LEN", "len", Text.RegularExpressions.RegexOptions.IgnoreCase)
        End If

        Dim comando As New OleDb.OleDbCommand
        Try
            comando = New OleDb.OleDbCommand(consulta, _conexion)
            ' The values are bound in order to the "?" placeholders; the names given are ignored
            ' by OleDb, which binds by position.
            Parametros(comando, valores)
            registros = comando.ExecuteNonQuery
        Catch ex As OleDb.OleDbException
        Catch e As Exception
        End Try
        If Not comando Is Nothing Then comando.Dispose()
        ' This is the row count from ExecuteNonQuery, or 0 after a swallowed error.
        Return registros
    End Function

    ''' <summary>Los valores de los ? de la consulta, en su orden.</summary>
    Private Shared Sub Parametros(ByVal comando As OleDb.OleDbCommand, ByVal valores() As Object)
        ' One positional parameter is added per element, so the number of values must equal the
        ' number of "?" marks. Calling with no extra arguments adds none.
        For Each valor As Object In valores
            comando.Parameters.AddWithValue("?", valor)
        Next
    End Sub

#End Region
#Region "Grabación"
    ''' <summary>
    ''' Builds "INSERT INTO Tabla (fields) VALUES (values)" from a field list. For example,
    ''' "a='1@#b='x@#" on a table where a is Int32 and b is String gives "(a, b) " and "(1, 'x') ".
    ''' A non-empty tienda adds a tienda column and value. The condicion parameter is not read here.
    ''' </summary>
    Public Sub Insert_BD_Local(ByVal Tabla As String, ByVal Campos_Valores As String, ByVal tienda As String, ByVal Migracion As Boolean, Optional ByVal condicion As String = "")
        ' 006 y 040 pasan aquí la sentencia entera, como a la forma de dos argumentos.
        If EsSentencia(Campos_Valores) Then GrabacionBD(Campos_Valores) : Exit Sub
        Dim i As Integer
        Dim sqlCampos As String = ""
        sqlCampos = "("
        Dim partes() As String

        ' CamposConSeparador turns every accepted format into "field='value@#" pieces. Splitting
        ' on "@#" leaves an empty last element from the trailing separator, e.g. ["a='1", "b='x",
        ' ""].
        partes = Split(CamposConSeparador(Campos_Valores), "@#")
        ' Both loops stop one element before the end so that the empty trailing piece is ignored.
        ' A piece with no "='" is appended to the previous piece and blanked, and the second loop
        ' then skips it.
        For i = 0 To UBound(partes) - 1
            If InStr(partes(i), "='") = 0 Then
                partes(i - 1) = partes(i - 1) & partes(i)
                partes(i) = ""
            End If
        Next
        Dim campos() As String
        Dim valores() As String
        ReDim campos(UBound(partes))
        ReDim valores(UBound(partes))
        ' The text before the first "='" is the field name and the text after it is the raw value.
        ' campos and valores keep the same indexes as partes, so blanked slots stay empty and the
        ' value builders skip them.
        For i = 0 To UBound(partes) - 1
            If partes(i) <> "" Then
                campos(i) = Split(partes(i), "='")(0)
                valores(i) = Replace(Split(partes(i), "='")(1), "@#", " ", 1, -1, vbBinaryCompare)
                ' The last real piece closes the parenthesis; with tienda set it becomes "(a,
                ' b,tienda) ".
                If i < UBound(partes) - 1 Then
                    sqlCampos = sqlCampos & campos(i) & ", "
                Else
                    If tienda.Length > 0 Then
                        sqlCampos = sqlCampos & campos(i) & ",tienda) "
                    Else
                        sqlCampos = sqlCampos & campos(i) & ") "
                    End If
                End If
            End If
        Next
        Dim sqlValores As String
        ' The values are quoted by the column types of Tabla, not by how they were written in the
        ' field list.
        sqlValores = GenerarValoresInsert(Tabla, campos, valores)
        If sqlValores.Length > 0 Then
            If tienda.Length > 0 Then
                ' This drops the closing ") " from the value list so that the tienda value can be
                ' added: "(1, 'x') " becomes "(1, 'x'", then "(1, 'x','T1') " for tienda "T1".
                ' Single quotes in tienda are doubled.
                sqlValores = Mid(sqlValores, 1, Len(sqlValores) - 2)
                sqlValores = sqlValores & ",'" & Replace(tienda, "'", "''") & "') "
            End If
            Dim sql As String = "INSERT INTO " & Tabla & " " & sqlCampos & " VALUES " & sqlValores
            Dim registros As Integer = GrabacionBD(sql)
            ' The SQL is logged after the write runs, and it is logged whatever GrabacionBD
            ' returned.
            If Migracion Then GrabarMigracion(sql, tienda)
        End If
    End Sub

    ''' <summary>
    ''' Builds an UPDATE from the same field-list formats as Insert_BD_Local and returns the rows
    ''' affected. A full statement is run as it is, with the condition appended. For other
    ''' connections the SET list starts with TIMESTAMP=GETDATE(). A non-empty tienda is ANDed into
    ''' the condition, and with GeneraIncidencia set the change is logged before the write.
    ''' </summary>
    Public Function Update_BD_Local(ByVal Tabla As String, ByVal Campos_Valores As String, ByVal tienda As String, ByVal Migracion As Boolean, Optional ByVal condicion As String = "", Optional ByVal GeneraIncidencia As Boolean = False, Optional ByVal CodIncidencia As String = "", Optional ByVal DetalleModificacion As String = "", Optional ByVal textolibreincidencia As String = "", Optional ByVal codEmpleado_autor As Long = -1) As Integer
        ' Callers may pass the condition with or without a leading WHERE; this method always adds
        ' its own WHERE.
        condicion = SinWhere(condicion)
        ' 060 pasa aquí la sentencia entera (como la forma de dos argumentos): se ejecuta con su condición.
        If EsSentencia(Campos_Valores) Then Return GrabacionBD(Campos_Valores & If(condicion = "", "", " WHERE " & condicion))
        Dim sql As String
        Dim i As Integer
        Dim sqlCampos As String = ""
        sqlCampos = "("

        ' The parsing is the same as in Insert_BD_Local: trailing empty piece ignored, pieces
        ' without "='" merged into the previous one.
        Dim partes() As String = Split(CamposConSeparador(Campos_Valores), "@#")
        For i = 0 To UBound(partes) - 1
            If InStr(partes(i), "='") = 0 Then
                partes(i - 1) = partes(i - 1) & partes(i)
                partes(i) = ""
            End If
        Next
        Dim campos() As String
        Dim valores() As String
        ReDim campos(UBound(partes))
        ReDim valores(UBound(partes))
        For i = 0 To UBound(partes) - 1
            If partes(i) <> "" Then
                campos(i) = Split(partes(i), "='")(0)
                valores(i) = Replace(Split(partes(i), "='")(1), "@#", " ", 1, -1, vbBinaryCompare)
                If i < UBound(partes) - 1 Then
                    sqlCampos = sqlCampos & campos(i) & ", "
                Else
                    sqlCampos = sqlCampos & campos(i) & "='   "
                End If
            End If
        Next
        Dim setCampos As String
        ' Text-mode connections get a plain SET list with no TIMESTAMP column; the other path uses
        ' GenerarSetSql and adds the timestamp.
        If esConexionTexto Then
            setCampos = GenerarSetTexto(Tabla, campos, valores)
            If tienda.Length > 0 Then
                ' For example, condition "ID=3" with tienda "T1" becomes "(ID=3) AND TIENDA='T1'";
                ' with no condition it becomes just "TIENDA='T1'".
                condicion = If(condicion = "", "", "(" & condicion & ") AND ") & "TIENDA='" & Replace(tienda, "'", "''") & "'"
            End If
            If condicion = "" Then
                sql = "UPDATE " & Tabla & " SET " & setCampos
            Else
                sql = "UPDATE " & Tabla & " SET " & setCampos & " WHERE " & condicion
            End If
        Else
            ' GenerarSetSql trims names and values, which GenerarSetTexto does not do.
            setCampos = GenerarSetSql(Tabla, campos, valores)
            If tienda.Length > 0 Then
                condicion = If(condicion = "", "", "(" & condicion & ") AND ") & "TIENDA='" & Replace(tienda, "'", "''") & "'"
            End If
            If condicion = "" Then
                ' With no condition, every row of the table is updated.
                Dim tablaConFecha As String = "UPDATE  " & Tabla & " SET TIMESTAMP=GETDATE() "
                sql = tablaConFecha & ", " & setCampos
            Else
                Dim tablaConFecha As String = "UPDATE  " & Tabla & " SET TIMESTAMP=GETDATE() "
                sql = tablaConFecha & ", " & setCampos
                If LCase(condicion).Contains(" AND ") Then
                    Dim separadores() As String = New String() {" AND "}
                    Dim condiciones() As String = condicion.Split(separadores, StringSplitOptions.None)
                    Dim condicionFinal As String = ""
                    For i = 0 To condiciones.Count - 1
                        If i = condiciones.Count - 1 Then
                            condicionFinal &= " " & condiciones(i).ToString
                        Else
                            condicionFinal &= " " & condiciones(i).ToString & " AND "
                        End If
                    Next
                    sql &= " WHERE " & condicionFinal
                Else
                    sql &= " WHERE " & condicion
                End If
            End If
        End If
        ' This must run before GrabacionBD, because ObtenerCambiosIncidencia reads the row's
        ' current values to compare with the new ones. The condition passed here already includes
        ' the tienda clause.
        If GeneraIncidencia Then Call GenerarIncidencia(Tabla, condicion, setCampos, DetalleModificacion, CodIncidencia, codEmpleado_autor, textolibreincidencia)
        ' The return value is the count from GrabacionBD, so 0 means either no row matched or the
        ' statement failed.
        Update_BD_Local = GrabacionBD(sql)
        If Migracion Then GrabarMigracion(sql, tienda)
    End Function

    ''' <summary>
    ''' Deletes the rows matching the condition (a leading WHERE is optional). An empty condition
    ''' deletes every row of Tabla. With Migracion set, the statement is also appended to the
    ''' migration file.
    ''' </summary>
    Public Sub Delete_BD_Local(ByVal Tabla As String, ByVal tienda As String, ByVal Migracion As Boolean, Optional ByVal condicion As String = "")
        Dim sql As String
        condicion = SinWhere(condicion)

        If condicion = "" Then
            sql = "DELETE FROM " & Tabla
        Else
            sql = "DELETE FROM " & Tabla & " WHERE " & condicion
        End If
        Dim registros As Integer = GrabacionBD(sql)
        If Migracion Then GrabarMigracion(sql, tienda)
    End Sub

#End Region


    ''' <summary>El idioma guardado en la base (CFGDatosGestion.Idioma, donde lo lee 021); "" si no hay ninguno.</summary>
    Public Function ObtenerIdiomaBD() As String
        ' Reads the first row only. The result is "" when the query fails (Nothing reader) or the
        ' table has no rows.
        Dim dr As DataTableReader = ConsultaBD_DataTableReader("SELECT Idioma FROM CFGDatosGestion")
        If dr IsNot Nothing AndAlso dr.Read() Then Return dr("Idioma") & ""
        Return ""
    End Function

    ''' <summary>
    ''' Forma de dos argumentos (038, 055, 066): la sentencia entera; en Delete también solo la condición.
    ''' </summary>
    Public Sub Insert_BD_Local(ByVal Tabla As String, ByVal sentencia As String)
        ' A field list that does not start with INSERT, UPDATE or DELETE is inserted with no
        ' tienda and no migration log.
        If EsSentencia(sentencia) Then GrabacionBD(sentencia) Else Insert_BD_Local(Tabla, sentencia, "", False)
    End Sub

    ''' <summary>
    ''' Either runs the full statement or builds an UPDATE with no condition, no tienda and no log;
    ''' a bare field list therefore updates every row.
    ''' </summary>
    Public Function Update_BD_Local(ByVal Tabla As String, ByVal sentencia As String) As Integer
        If EsSentencia(sentencia) Then Return GrabacionBD(sentencia)
        Return Update_BD_Local(Tabla, sentencia, "", False)
    End Function

    Public Sub Delete_BD_Local(ByVal Tabla As String, ByVal sentencia As String)
        ' When the text is not a statement, it is treated as the WHERE condition and may include
        ' or omit the WHERE keyword.
        If EsSentencia(sentencia) Then GrabacionBD(sentencia) Else Delete_BD_Local(Tabla, "", False, sentencia)
    End Sub

    Private Function EsSentencia(ByVal texto As String) As Boolean
        ' Leading spaces and case are ignored, and \b needs a word boundary. "  update T set x=1"
        ' matches, but "UPDATED='1@#" does not, because D continues the word.
        Return Text.RegularExpressions.Regex.IsMatch(texto, "^\s*(INSERT|UPDATE|DELETE)\b", Text.RegularExpressions.RegexOptions.IgnoreCase)
    End Function

    ''' <summary>La condición sin el WHERE con que la escriben algunas partes (034, 039, 040): Update y Delete lo ponen.</summary>
    Private Function SinWhere(ByVal condicion As String) As String
        ' Only a WHERE at the very start is removed: "  where a=1" becomes "a=1", and "a=1 WHERE"
        ' stays unchanged.
        Return Text.RegularExpressions.Regex.Replace(condicion, "^\s*WHERE\s+", "", Text.RegularExpressions.RegexOptions.IgnoreCase)
    End Function

    ''' <summary>
    ''' Los campos llegan como campo='valor@#campo2='valor2@# (la forma que leen Insert y Update), separados por
    ''' comas: campo='valor', campo2=5, fecha=#1/2/2020#, [Precio sin Iva] = 12,5 (034, 040 CAMPRE: el número sin
    ''' comillas con coma decimal es un valor, que pasa con punto), como Campo=valor|Campo2=valor2| (040 LIBROS, con las
    ''' comillas ya dobladas) o como [campo]:valor|[campo2]:valor2| (001). Las otras se pasan a la primera; el tipo de
    ''' cada columna decide luego las comillas.
    ''' </summary>
    Private Function CamposConSeparador(ByVal Campos_Valores As String) As String
        ' Text that already contains "@#" is taken to be in the target format and is returned
        ' unchanged.
        If Campos_Valores.Contains("@#") Then Return Campos_Valores
        Dim resultado As String = ""
        ' Default comma form. The name is a bracketed name or a run of characters without =,
        ' comma, semicolon or space. The value is a quoted string with doubled quotes allowed, a
        ' #...# date, a number with a decimal comma followed by a separator or the end, or
        ' anything up to the next comma or semicolon.
        Dim patron As String = "\s*(\[[^\]]+\]|[^=,;\s]+)\s*=\s*('(?:[^']|'')*'|#[^#]*#|-?\d+,\d+(?=\s*(?:[,;]|$))|[^,;]*)\s*[,;]?"
        Dim forma As String = ","
        ' A leading "name:" or "[name]:" selects the colon form, and in that form values run up to
        ' the next "|". This check comes before the trailing-pipe test, so "[a]:1|" is read as the
        ' colon form even though it also ends in "|".
        If Text.RegularExpressions.Regex.IsMatch(Campos_Valores, "^\s*\[?\w+\]?\s*:") Then
            patron = "\s*([^:|\s]+)\s*:([^|]*)\|?"
            forma = ":"
        ElseIf Campos_Valores.TrimEnd().EndsWith("|") Then
            patron = "\s*([^=|]+?)\s*=([^|]*)\|"
            forma = "|"
        End If
        ' Each match gives one name (group 1) and one raw value (group 2). Text that no pattern
        ' matches is dropped without notice, and input with no matches gives "".
        For Each parte As Text.RegularExpressions.Match In Text.RegularExpressions.Regex.Matches(Campos_Valores, patron)
            Dim valor As String = parte.Groups(2).Value.Trim
            ' Only in the comma form, a bare decimal such as "12,5" becomes "12.5". In "[Precio
            ' sin Iva] = 12,5" the lookahead keeps 12,5 together as one value rather than
            ' splitting it at the comma.
            If forma = "," AndAlso Text.RegularExpressions.Regex.IsMatch(valor, "^-?\d+,\d+$") Then valor = valor.Replace(",", ".")
            ' Outer single quotes or # marks are removed and doubled quotes are undoubled:
            ' "'O''Neil'" becomes "O'Neil" and "#1/2/2020#" becomes "1/2/2020". The value builders
            ' later double the quotes again for the SQL.
            If valor.Length > 1 AndAlso ((valor.StartsWith("'") AndAlso valor.EndsWith("'")) OrElse (valor.StartsWith("#") AndAlso valor.EndsWith("#"))) Then valor = Mid(valor, 2, valor.Length - 2).Replace("''", "'")
            ' Pipe-form values arrive with their quotes already doubled and no outer quotes, so
            ' they are undoubled here as well.
            If forma = "|" Then valor = valor.Replace("''", "'")
            ' The result has the form "campo='valor@#campo2='5@#": every value gets a leading
            ' quote, and the column type later decides whether quotes appear in the SQL.
            resultado &= parte.Groups(1).Value & "='" & valor & "@#"
        Next
        Return resultado
    End Function

#Region "Functiones auxliares"
    ''' <summary>
    ''' Genera la lista de valores de inserción en la BD
    ''' </summary>
    ''' <param name="tabla"></param>
    ''' <param name="campos"></param>
    ''' <param name="valores"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GenerarValoresInsert(tabla As String, campos() As String, valores() As String) As String
        Dim i As Integer
        Dim resultado As String = ""
        Dim lista As String = ""
        Dim esquema As New DataSet
        ' SELECT * over the whole table is filled only to learn the column types, so the cost
        ' grows with the table's size. A field name that is not a column makes the Columns lookup
        ' return Nothing and the insert throws.
        Dim adaptador As New OleDb.OleDbDataAdapter("SELECT * FROM " & tabla, _conexion)
        Dim filas As Integer

        esquema.Reset()

        filas = adaptador.Fill(esquema, "Esquema")

        ' Empty slots left by merged pieces are skipped, and the last array slot is never read.
        For i = 0 To UBound(campos) - 1
            If campos(i) <> "" Then
                If valores(i) IsNot Nothing Then
                    If valores(i).Contains("'") Then
                        valores(i) = valores(i).Replace("'", "''")
                    End If
                End If
                ' Square brackets are removed only for the schema lookup; the bracketed name is
                ' still used in the SQL.
                Dim tipo As String = esquema.Tables("Esquema").Columns(campos(i).Trim("["c, "]"c)).DataType.ToString
                Select Case tipo
                    Case "System.Int16"
                        lista = lista & valores(i) & ", "
                    Case "System.Int32"
                        lista = lista & valores(i) & ", "
                    Case "System.Int64"
                        lista = lista & valores(i) & ", "
                    Case "System.Boolean"
                        lista = lista & valores(i) & ", "
                    Case "System.Decimal"
                        Dim numero As String = valores(i)
                        ' With "," as the separator, "1.234,5" loses its thousands dots and
                        ' becomes "1234.5". With "." as the separator, "1,234.5" loses its commas
                        ' and becomes "1234.5".
                        If separadorDecimal = "," Then
                            numero = numero.Replace(".", "")
                            numero = numero.Replace(",", ".")
                        Else
                            numero = numero.Replace(",", "")
                        End If
                        lista = lista & numero & ", "
                    Case "System.Double"
                        ' Un decimal escrito con coma ("2,5", entre comillas: CamposConSeparador sólo cambia la de los números sin ellas) va con punto.
                        lista = lista & IIf(valores(i).Length = 0, 0, Replace(valores(i), ",", ".")) & ", "
                    Case "System.DateTime"
                        lista = lista & "'" & valores(i) & "', "
                    Case "System.String"
                        lista = lista & "'" & valores(i) & "', "
                    Case "System.Char"
                        lista = lista & "'" & valores(i) & "', "
                    Case Else
                        lista = lista & "'" & valores(i) & "', "
                End Select
            End If
        Next
        '// Eliminamos el ultimo separador
        lista = Mid(lista, 1, Len(lista) - 2)
        ' The list always ends with a space after the closing parenthesis; Insert_BD_Local relies
        ' on that when it cuts two characters to add tienda.
        lista = "(" & lista & ") "
        resultado = lista
        Return resultado
    End Function
    ''' <summary>
    ''' Builds "field=value, field2='text'" for text-mode updates using the same type rules as the
    ''' insert list. Values are not trimmed, and Double values keep their comma. An empty Double
    ''' becomes 0.
    ''' </summary>
    Private Function GenerarSetTexto(tabla As String, campos() As String, valores() As String) As String
        Dim i As Integer
        Dim resultado As String = ""
        Dim lista As String = ""
        Dim esquema As New DataSet
        Dim adaptador As New OleDb.OleDbDataAdapter("SELECT * FROM " & tabla, _conexion)
        Dim filas As Integer

        esquema.Reset()

        filas = adaptador.Fill(esquema, "Esquema")

        ' As in the insert list, skipped slots add nothing, so the final two-character trim
        ' removes only the last ", ".
        For i = 0 To UBound(campos) - 1
            If campos(i) <> "" Then
                If valores(i) IsNot Nothing Then
                    If valores(i).Contains("'") Then
                        valores(i) = valores(i).Replace("'", "''")
                    End If
                End If

                ' The name is not trimmed before the lookup here, so a space left around a field
                ' name makes the lookup fail.
                Dim tipo As String = esquema.Tables("Esquema").Columns(campos(i).Trim("["c, "]"c)).DataType.ToString
                Select Case tipo
                    Case "System.Int16"
                        lista = lista & campos(i) & "=" & valores(i) & ", "
                    Case "System.Int32"
                        lista = lista & campos(i) & "=" & valores(i) & ", "
                    Case "System.Int64"
                        lista = lista & campos(i) & "=" & valores(i) & ", "
                    Case "System.Boolean"
                        lista = lista & campos(i) & "=" & valores(i) & ", "
                    Case "System.Decimal"
                        Dim numero As String = valores(i)
                        If separadorDecimal = "," Then
                            numero = numero.Replace(".", "")
                            numero = numero.Replace(",", ".")
                        Else
                            numero = numero.Replace(",", "")
                        End If
                        lista = lista & campos(i) & "=" & numero & ", "
                    Case "System.Double"
                        lista = lista & campos(i) & "=" & IIf(valores(i).Length = 0, 0, valores(i)) & ", "
                    Case "System.DateTime"
                        lista = lista & campos(i) & "='" & valores(i) & "', "
                    Case "System.String"
                        lista = lista & campos(i) & "='" & valores(i) & "', "
                    Case "System.Char"
                        lista = lista & campos(i) & "='" & valores(i) & "', "
                    Case Else
                        lista = lista & campos(i) & "='" & valores(i) & "', "
                End Select
            End If
        Next

        '// Eliminamos el ultimo separador
        lista = Mid(lista, 1, Len(lista) - 2)
        resultado = lista
        Return resultado
    End Function

    Private Function GenerarSetSql(tabla As String, campos() As String, valores() As String) As String
        ' Each entry is built as "@@@@@.field=value" and the marker is removed after the final
        ' trim, which leaves the plain "field=value, ..." list. Names and values are trimmed, so "
        ' Precio = 2" becomes "Precio=2".
        Dim prefijo As String = "@@@@@"
        Dim i As Integer
        Dim resultado As String = ""
        Dim lista As String = ""
        Dim esquema As New DataSet
        Dim adaptador As New OleDb.OleDbDataAdapter("SELECT * FROM " & tabla, _conexion)

        esquema.Reset()

        Dim filas As Integer = adaptador.Fill(esquema, "Esquema")

        For i = 0 To UBound(campos) - 1
            If campos(i) <> "" Then

                If valores(i) IsNot Nothing Then
                    If valores(i).Contains("'") Then
                        valores(i) = valores(i).Replace("'", "''")
                    End If
                End If

                ' The name is trimmed and then its square brackets are removed before the type
                ' lookup, so "[Precio sin Iva] " resolves to the column Precio sin Iva.
                Dim tipo As String = esquema.Tables("Esquema").Columns(Trim(campos(i)).Trim("["c, "]"c)).DataType.ToString
                Select Case tipo
                    Case "System.Int16"
                        lista = lista & prefijo & "." & Trim(campos(i)) & "=" & Trim(valores(i)) & ", "
                    Case "System.Int32"
                        lista = lista & prefijo & "." & Trim(campos(i)) & "=" & Trim(valores(i)) & ", "
                    Case "System.Int64"
                        lista = lista & prefijo & "." & Trim(campos(i)) & "=" & Trim(valores(i)) & ", "
                    Case "System.Boolean"
                        lista = lista & prefijo & "." & Trim(campos(i)) & "=" & Trim(valores(i)) & ", "
                    Case "System.Decimal"
                        Dim numero As String = Trim(valores(i))
                        If separadorDecimal = "," Then
                            numero = numero.Replace(".", "")
                            numero = numero.Replace(",", ".")
                        Else
                            numero = numero.Replace(",", "")
                        End If
                        lista = lista & prefijo & "." & Trim(campos(i)) & "=" & numero & ", "
                    Case "System.Double"
                        lista = lista & prefijo & "." & Trim(campos(i)) & "=" & IIf(valores(i).Length = 0, 0, Trim(valores(i))) & ", "
                    Case "System.DateTime"
                        lista = lista & prefijo & "." & Trim(campos(i)) & "='" & Trim(valores(i)) & "', "
                    Case "System.String"
                        lista = lista & prefijo & "." & Trim(campos(i)) & "='" & Trim(valores(i)) & "', "
                    Case "System.Char"
                        lista = lista & prefijo & "." & Trim(campos(i)) & "='" & Trim(valores(i)) & "', "
                    Case Else
                        lista = lista & prefijo & "." & Trim(campos(i)) & "='" & Trim(valores(i)) & "', "
                End Select
            End If
        Next

        '// Eliminamos el ultimo separador
        lista = Mid(lista, 1, Len(lista) - 2).Replace(prefijo & ".", "")
        resultado = lista
        Return resultado
    End Function

    ''' <summary>
    ''' Writes a row to ADN_incidencias_sin_tratar with the current short date and time in the
    ''' current culture. With no DetalleModificacion it logs only the table, the condition and the
    ''' free text. Otherwise it logs up to three fields with their old and new values, and only when
    ''' at least one of them differs from the stored row.
    ''' </summary>
    Public Sub GenerarIncidencia(ByVal Tabla As String, ByVal condicion As String, ByVal cadenaValores As String, ByVal DetalleModificacion As String, ByVal codigoIncidencia As String, ByVal codEmpleado_Autor As Long, Optional ByVal textolibreincidencia As String = "")
        Dim sql As String = ""
        Dim anterior1 As String = ""
        Dim nuevo1 As String = ""
        Dim anterior2 As String = ""
        Dim nuevo2 As String = ""
        Dim anterior3 As String = ""
        Dim nuevo3 As String = ""
        Dim campo1 As String = ""
        Dim campo2 As String = ""
        Dim campo3 As String = ""

        sql = ""
        ' codigoIncidencia and codEmpleado_Autor are put into the SQL unquoted, so they must be
        ' numeric text. The condition and the free text have their quotes doubled.
        If DetalleModificacion = "" Then
            sql = "INSERT INTO ADN_incidencias_sin_tratar (FECHA, HORA, TIPO_INCIDENCIA, TABLA, CONDICION, TEXTO_LIBRE, COD_EMPLEADO) VALUES(" & "'" & Date.Now.ToShortDateString & "','" & Date.Now.ToShortTimeString & "', " & codigoIncidencia & ",'" & Tabla & "','" & Replace(condicion, "'", "''") & "', '" & Replace(textolibreincidencia, "'", "''") & "', " & codEmpleado_Autor & ") "
            Dim registros As Integer = GrabacionBD(sql)
        Else
            ' DetalleModificacion must contain at least two "@#" separators, as in
            ' "PRECIO@#NOMBRE@#", or the index 1 or 2 split throws. Empty names switch off the
            ' second or third field.
            campo1 = Split(DetalleModificacion, "@#")(0)
            campo2 = Split(DetalleModificacion, "@#")(1)
            campo3 = Split(DetalleModificacion, "@#")(2)
            ' The old values come back with their quotes doubled. The new values are taken from
            ' the SET list, where the value builders have already doubled the quotes.
            If ObtenerCambiosIncidencia(Tabla, condicion, cadenaValores, campo1, anterior1, nuevo1, campo2, anterior2, nuevo2, campo3, anterior3, nuevo3) Then
                sql = "INSERT INTO ADN_incidencias_sin_tratar (FECHA, HORA, TIPO_INCIDENCIA, TABLA, CONDICION, DATO1, DATO2, DATO3, DATO4, DATO5, DATO6, DATO7, DATO8, DATO9, TEXTO_LIBRE, COD_EMPLEADO) VALUES(" & "'" & Date.Now.ToShortDateString & "','" & Date.Now.ToShortTimeString & "', " & codigoIncidencia & ",'" & Tabla & "','" & Replace(condicion, "'", "''") & "','" & campo1 & "', '" & anterior1 & "', '" & nuevo1 & "','" & campo2 & "', '" & anterior2 & "', '" & nuevo2 & "','" & campo3 & "', '" & anterior3 & "', '" & nuevo3 & "', '" & Replace(textolibreincidencia, "'", "''") & "', " & codEmpleado_Autor & ") "
                Dim registros As Integer = GrabacionBD(sql)

            End If
        End If
    End Sub


    ''' <summary>
    ''' Logs a change or deletion with a running number in DATO1, the old value in DATO2 and the new
    ''' value in DATO3, all as quoted text. The number comes from GetNextId for the same incidence
    ''' code and condition.
    ''' </summary>
    Public Sub GuardarIncidenciaModificacionEliminacion(ByVal Tabla As String, ByVal condicion As String, ByVal dato1_anterior As String, ByVal dato1_nuevo As String, ByVal codigoIncidencia As String, ByVal codEmpleado_Autor As Long, Optional ByVal textolibreincidencia As String = "")
        Dim sql As String = ""
        Dim anterior1 As String = ""
        Dim nuevo1 As String = ""
        Dim anterior2 As String = ""
        Dim nuevo2 As String = ""
        Dim anterior3 As String = ""
        Dim nuevo3 As String = ""
        Dim campo1 As String = ""
        Dim campo2 As String = ""
        Dim campo3 As String = ""

        sql = ""
        ' The number is read before the insert and there is no lock around the pair, so two
        ' concurrent calls with the same code and condition can get the same number.
        Dim dato1 As Long = GetNextId(codigoIncidencia, condicion)
        sql = "INSERT INTO ADN_incidencias_sin_tratar (FECHA, HORA, TIPO_INCIDENCIA, TABLA, CONDICION, DATO1, DATO2,DATO3, TEXTO_LIBRE, COD_EMPLEADO) VALUES(" & "'" & Date.Now.ToShortDateString & "','" & Date.Now.ToShortTimeString & "', " & codigoIncidencia & ",'" & Tabla & "','" & Replace(condicion, "'", "''") & "','" & dato1 & "', '" & Replace(dato1_anterior, "'", "''") & "', '" & Replace(dato1_nuevo, "'", "''") & "', '" & Replace(textolibreincidencia, "'", "''") & "', " & codEmpleado_Autor & ") "
        Dim registros As Integer = GrabacionBD(sql)

    End Sub

    ''' <summary>
    ''' Returns one more than the highest DATO3 stored for this incidence code and condition, or 1
    ''' when no row matches (MAX gives NULL). A stored maximum of 4 gives 5.
    ''' </summary>
    Friend Function GetNextId(ByVal codigoIncidencia As String, ByVal condicion As String) As Long
        '-- Devuelve el siguiente valor del campo DATO3 (1 si no hay ninguno). Miramos en la tabla ADN_incidencias_sin_tratar
        Dim siguiente As Long = 1
        Dim consultaBase As String = "SELECT 1 AS NUM"
        Dim sql As String
        sql = "SELECT MAX(DATO3) AS NUM" _
                    & " FROM ADN_incidencias_sin_tratar" _
                    & " WHERE TIPO_INCIDENCIA='" & Replace(codigoIncidencia, "'", "''") & "'" _
                    & " AND CONDICION='" & Replace(condicion, "'", "''") & "'"
        Dim lector As DataTableReader = ConsultaBD_DataTableReader(sql)
        ' Only the single aggregate row is read; its NUM column is NULL when nothing matches.
        If lector.Read Then
            If Not IsDBNull(lector.Item("NUM")) Then
                siguiente = CLng(lector.Item("NUM") + 1)
            End If
        End If

        Return siguiente
    End Function
    ''' <summary>
    ''' Reads campo1 to campo3 from the first row matching condicion and compares each stored value,
    ''' upper-cased and trimmed, with the new value from cadenaValores. Each field that differs gets
    ''' its old and new values set in the ByRef outputs, and the function returns True if any field
    ''' differs.
    ''' </summary>
    Private Function ObtenerCambiosIncidencia(ByVal tabla As String, ByVal condicion As String, ByVal cadenaValores As String, ByVal campo1 As String, ByRef anterior1 As String, ByRef nuevo1 As String, ByVal campo2 As String, ByRef anterior2 As String, ByRef nuevo2 As String, ByVal campo3 As String, ByRef anterior3 As String, ByRef nuevo3 As String) As Boolean
        Dim hayCambios As Boolean = False
        ' campo1 is always selected; campo2 and campo3 are added only when non-empty, so lector(1)
        ' and lector(2) exist only when those names were given.
        Dim sql As String = "SELECT " & campo1
        If campo2 <> "" Then sql &= ", " & campo2
        If campo3 <> "" Then sql &= ", " & campo3
        sql &= " FROM " & tabla & " WHERE " & condicion
        Dim valor As String
        Dim lector As DataTableReader = ConsultaBD_DataTableReader(sql)
        ' When no row matches, nothing is compared and the outputs stay "", so the result is
        ' False.
        If lector.Read Then
            valor = ObtenerValorCampo(cadenaValores, campo1)
            On Error Resume Next
            Err.Clear()
            If Trim(UCase(Str(lector(0)))) = Trim(valor) Then

            Else
                anterior1 = UCase(Str(lector(0)))
                nuevo1 = valor
                hayCambios = True
            End If
            If Err IsNot Nothing Then
                If Trim(UCase(lector(0))) = Trim(valor) Then

                Else
                    anterior1 = UCase(lector(0))
                    nuevo1 = valor
                    hayCambios = True
                End If
            End If
            On Error GoTo 0
            If campo2 <> "" Then
                valor = ObtenerValorCampo(cadenaValores, campo2)
                On Error Resume Next
                Err.Clear()
                If Trim(UCase(Str(lector(1)))) = Trim(valor) Then

                Else
                    anterior2 = UCase(Str(lector(1)))
                    nuevo2 = valor
                    hayCambios = True
                End If
                If Err IsNot Nothing Then
                    If Trim(UCase(lector(1))) = Trim(valor) Then

                    Else
                        anterior2 = UCase(lector(1))
                        nuevo2 = valor
                        hayCambios = True
                    End If
                End If
                On Error GoTo 0
            End If
            If campo3 <> "" Then
                valor = ObtenerValorCampo(cadenaValores, campo3)
                On Error Resume Next
                Err.Clear()
                If Trim(UCase(Str(lector(2)))) = Trim(valor) Then

                Else
                    anterior3 = UCase(Str(lector(2)))
                    nuevo3 = valor
                    hayCambios = True
                End If
                If Err IsNot Nothing Then
                    If Trim(UCase(lector(2))) = Trim(ObtenerValorCampo(cadenaValores, campo3)) Then

                    Else
                        anterior3 = UCase(lector(2))
                        nuevo3 = valor
                        hayCambios = True
                    End If
                End If
                On Error GoTo 0
            End If
        End If
        ' The reader is closed before the old values are escaped; only the old values have their
        ' quotes doubled here.
        lector.Close()

        ' Duplicamos las comillas simples
        anterior1 = Replace(anterior1, "'", "''")
        anterior2 = Replace(anterior2, "'", "''")
        anterior3 = Replace(anterior3, "'", "''")

        Return hayCambios
    End Function
    ''' <summary>
    ''' Finds a field's value in a SET list such as "PRECIO=12, NOMBRE='ANA'" by splitting on commas
    ''' and comparing the upper-cased text before "='" with the field name. It returns the value
    ''' upper-cased and trimmed with its outer quotes removed, or "" when the field is not found.
    ''' </summary>
    Private Function ObtenerValorCampo(ByVal cadenaValores As String, ByVal campo As String) As String
        ' A comma inside a value also splits the list, so such a value is cut at its first comma.
        Dim partes() As String = Split(cadenaValores, ",")
        Dim i As Integer
        Dim encontrado As Boolean = False
        Dim valor As String = ""
        i = 0
        If UBound(partes) > 0 Then
            While i <= UBound(partes) And Not encontrado

                ' The name side is trimmed and upper-cased but campo is only upper-cased, so a
                ' campo with surrounding spaces never matches.
                If Trim(UCase(Split(partes(i), "='")(0))) = UCase(campo) Then
                    valor = UCase(Split(partes(i), "='")(1))
                    valor = Trim(valor)
                    ' The outer quotes are removed one at a time, so "'ANA'" becomes "ANA" and a
                    ' value with a single quote on one side loses only that quote.
                    If Left(valor, 1) = "'" Then valor = Mid(valor, 2)
                    If Right(valor, 1) = "'" Then valor = Mid(valor, 1, Len(valor) - 1)
                    encontrado = True
                Else
                    i = i + 1
                End If
            End While
        Else

            If Trim(UCase(Split(partes(i), "='")(0))) = UCase(campo) Then
                valor = UCase(Split(partes(i), "='")(1))
                valor = Trim(valor)
                If Left(valor, 1) = "'" Then valor = Mid(valor, 2)
                If Right(valor, 1) = "'" Then valor = Mid(valor, 1, Len(valor) - 1)
            End If

        End If
        Return valor
    End Function

    ''' <summary>
    ''' Takes the data source's file name up to its first dot, e.g. "Tpv Windows.mde" gives "Tpv
    ''' Windows". For ini tienda and ini final connections it uses the connection's Database
    ''' instead. The name is returned upper-cased.
    ''' </summary>
    Public Function obtenerNombreBD() As String
        Dim nombre As String = ""
        nombre = Split(IO.Path.GetFileName(_conexion.DataSource), ".")(0)
        If LCase(_conexion.ConnectionString).Contains("ini tienda") = True Or LCase(_conexion.ConnectionString).Contains("ini final") = True Then nombre = _conexion.Database

        Return UCase(nombre)
    End Function

    Private Sub GrabarMigracion(ByVal sql As String, ByVal tienda As String)
        ' The removal is case-sensitive, so " MANUAL" is stripped but " manual" is kept.
        sql = Replace(sql, " MANUAL", "", 1, -1, vbBinaryCompare)
        Dim ruta As String = ObtenerRutaAplicacion(False)
        ruta = ruta

        Dim numeroFichero As Integer = FreeFile()
        Dim fichero As String
        ' The value "programacion" sends the statement to migprog.dat; any other tienda, including
        ' "", sends it to SFT_MFO. Both files are in the same folder.
        If tienda = "programacion" Then
            fichero = IO.Path.Combine(ruta, "migprog.dat")
        Else
            fichero = IO.Path.Combine(ruta, "SFT_MFO")
        End If

        ' The file is opened in append mode, created if it does not exist, and gets one line per
        ' statement. If writing fails, the exception reaches the caller after the database write
        ' has already been done.
        Dim escritor As New IO.StreamWriter(fichero, True)
        escritor.WriteLine(sql)
        escritor.Close()
    End Sub
    Private Function ObtenerRutaAplicacion(Optional ByVal bMasDe1Nivel As Boolean = False) As String
        ' The folder of the calling assembly's file, which is the assembly that called this
        ' method. With bMasDe1Nivel the result ends in a backslash; GrabarMigracion passes False
        ' and combines the folder with the file name.
        Dim ruta As String = IO.Path.GetDirectoryName(System.Reflection.Assembly.GetCallingAssembly.Location)
        If bMasDe1Nivel Then
            ruta = ruta & "\"
        End If
        Return ruta
    End Function
#End Region

End Class
