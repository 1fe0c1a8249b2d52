' Sustituto de System.Data.OleDb sobre SQLite (Access y SQL Server no están aquí): pasa a SQLite el SQL de Access
' y T-SQL que mandan las partes, sólo donde difieren: #fecha#, TOP n, & y + (unión de textos), CONVERT, True/False, @@IDENTITY,
' parámetros ? y @nombre (por posición), IsNull/ISNULL, [ruta de otra base].tabla y base.dbo.tabla (ATTACH),
' INFORMATION_SCHEMA.TABLES, el número pegado a la palabra siguiente (5AND), el número con coma decimal entre comillas
' que va a una columna numérica ('7,2' -> 7.2), DELETE *, la fecha entre comillas en una comparación y la función de
' tabla F_RMDM_Ult_Dias(fecha).
Imports System.Globalization
Imports System.Text
Imports System.Data.OleDb

Namespace SimuladorDatos

    Friend Class Traduccion
        Public Texto As String
        ''' <summary>Cuántos marcadores @p0, @p1... lleva el texto: uno por cada ? o @nombre, en orden.</summary>
        Public Marcadores As Integer
    End Class

    Friend Module TraductorSql

        Function Traducir(sql As String, conexion As OleDbConnection) As Traduccion
            sql = ComaDecimal(sql, conexion)
            Dim sb As New StringBuilder(sql.Length + 16)
            Dim marcadores = 0
            Dim profundidad = 0
            Dim limites As New List(Of KeyValuePair(Of Integer, String)) ' profundidad -> n de un TOP n pendiente
            Dim previa = ""
            Dim n = sql.Length
            Dim i = 0
            Dim cerrarLimites = Sub(hasta As Integer, separador As String)
                                    For k = limites.Count - 1 To 0 Step -1
                                        If limites(k).Key >= hasta Then
                                            sb.Append(separador & "LIMIT " & limites(k).Value)
                                            limites.RemoveAt(k)
                                        End If
                                    Next
                                End Sub
            While i < n
                Dim ch = sql(i)
                Dim sig = If(i + 1 < n, sql(i + 1), ChrW(0))
                If ch = "'"c OrElse ch = """"c Then
                    ' Texto entre comillas: tal cual (SQLite toma "x" como texto si no hay columna x).
                    Dim j = i + 1
                    While j < n
                        If sql(j) = ch Then
                            If j + 1 < n AndAlso sql(j + 1) = ch Then j += 2 : Continue While
                            Exit While
                        End If
                        j += 1
                    End While
                    j = Math.Min(j, n - 1)
                    ' Una fecha entre comillas comparada (<, <=, >, >=) con una columna: Access la lee como fecha.
                    Dim comparada = ch = "'"c AndAlso sql.IndexOf("/"c, i, j - i) > 0 AndAlso
                                    RegularExpressions.Regex.IsMatch(sb.ToString(), "(?<!<)>\s*$|<=?\s*$|>=\s*$")
                    Dim fecha = If(comparada, Fechas.LeerLiteral(sql.Substring(i + 1, j - i - 1)), Nothing)
                    If fecha.HasValue Then
                        sb.Append("'" & Fechas.Texto(fecha.Value) & "'")
                    Else
                        sb.Append(sql, i, j - i + 1)
                    End If
                    i = j + 1
                ElseIf ch = "-"c AndAlso sig = "-"c Then
                    Dim j = sql.IndexOf(ControlChars.Lf, i)
                    If j < 0 Then j = n
                    sb.Append(sql, i, j - i)
                    i = j
                ElseIf ch = "/"c AndAlso sig = "*"c Then
                    Dim j = sql.IndexOf("*/", i + 2, StringComparison.Ordinal)
                    j = If(j < 0, n, j + 2)
                    sb.Append(sql, i, j - i)
                    i = j
                ElseIf ch = "["c Then
                    Dim j = sql.IndexOf("]"c, i)
                    If j < 0 Then j = n - 1
                    Dim nombre = sql.Substring(i + 1, j - i - 1)
                    i = j + 1
                    If Base(sql, i, nombre, conexion, sb) Then
                    ElseIf i < n AndAlso sql(i) = "."c AndAlso {"FROM", "JOIN", "INTO", "UPDATE"}.Contains(previa) Then
                        ' Otra base de Access nombrada sin ruta ([arch_empresa].tabla): sus tablas están en la propia base.
                        sb.Append("main")
                    Else
                        sb.Append("[" & nombre & "]")
                    End If
                ElseIf ch = "#"c AndAlso (i = 0 OrElse Not EsLetra(sql(i - 1))) AndAlso Literal(sql, i, sb) Then
                    ' #fecha# ya escrita como 'yyyy-MM-dd HH:mm:ss'
                ElseIf ch = "?"c Then
                    sb.Append("@p" & marcadores)
                    marcadores += 1
                    i += 1
                ElseIf ch = "@"c AndAlso sig = "@"c Then
                    Dim palabra = LeerPalabra(sql, i + 2)
                    If palabra.Equals("IDENTITY", StringComparison.OrdinalIgnoreCase) Then
                        sb.Append("last_insert_rowid()")
                    Else
                        sb.Append("@@" & palabra)
                    End If
                    i += 2 + palabra.Length
                ElseIf ch = "@"c AndAlso EsLetra(sig) Then
                    sb.Append("@p" & marcadores)
                    marcadores += 1
                    i += 1 + LeerPalabra(sql, i + 1).Length
                ElseIf ch = "&"c Then
                    sb.Append("||")
                    i += 1
                ElseIf ch = "+"c AndAlso (sb.ToString().TrimEnd().EndsWith("'") OrElse (SaltarBlancos(sql, i + 1) < n AndAlso sql(SaltarBlancos(sql, i + 1)) = "'"c)) Then
                    ' + de T-SQL junto a un texto entre comillas: unión de textos
                    sb.Append("||")
                    i += 1
                ElseIf ch = "("c Then
                    profundidad += 1
                    sb.Append(ch)
                    i += 1
                ElseIf ch = ")"c Then
                    cerrarLimites(profundidad, " ")
                    profundidad -= 1
                    sb.Append(ch)
                    i += 1
                ElseIf ch = ";"c Then
                    cerrarLimites(0, " ")
                    sb.Append(ch)
                    i += 1
                ElseIf Char.IsDigit(ch) Then
                    Dim palabra = LeerPalabra(sql, i)
                    ' Un número pegado a la palabra que le sigue (5AND), que Access y SQL Server separan y SQLite no.
                    Dim pegada = RegularExpressions.Regex.Match(palabra, "^(\d+)[A-Za-z_]")
                    If pegada.Success AndAlso Not RegularExpressions.Regex.IsMatch(palabra, "^\d+[eE]\d+$|^0[xX]") Then
                        palabra = pegada.Groups(1).Value
                        sb.Append(palabra & " ")
                    Else
                        sb.Append(palabra)
                    End If
                    i += palabra.Length
                ElseIf EsLetra(ch) Then
                    Dim palabra = LeerPalabra(sql, i)
                    Dim mayus = palabra.ToUpperInvariant()
                    i += palabra.Length
                    Dim siguiente = SaltarBlancos(sql, i)
                    Dim tras = If(siguiente < n, sql(siguiente), ChrW(0))
                    Dim trasPunto = i > palabra.Length AndAlso sql(i - palabra.Length - 1) = "."c
                    If mayus = "TOP" AndAlso (previa = "SELECT" OrElse previa = "DISTINCT" OrElse previa = "ALL") AndAlso Top(sql, i, profundidad, limites) Then
                        ' TOP n quitado; LIMIT n al cerrar esta SELECT
                    ElseIf (mayus = "TRUE" OrElse mayus = "FALSE") AndAlso tras <> "("c AndAlso Not trasPunto Then
                        sb.Append(If(mayus = "FALSE", "0", If(conexion.EsAccess, "-1", "1")))
                    ElseIf mayus = "ISNULL" AndAlso tras = "("c Then
                        sb.Append("EsNulo")
                    ElseIf mayus = "CONVERT" AndAlso tras = "("c Then
                        ' CONVERT(tipo, valor) de T-SQL: el tipo va como texto a la función CONVERT
                        Dim tipo = LeerPalabra(sql, SaltarBlancos(sql, siguiente + 1))
                        sb.Append("CONVERT('" & tipo & "'")
                        profundidad += 1
                        i = SaltarBlancos(sql, siguiente + 1) + tipo.Length
                    ElseIf mayus = "INFORMATION_SCHEMA" AndAlso String.Compare(sql, i, ".TABLES", 0, 7, StringComparison.OrdinalIgnoreCase) = 0 Then
                        ' La vista de las tablas de SQL Server (la que da a OleDb su esquema de tablas), sobre sqlite_master.
                        sb.Append("(SELECT name COLLATE NOCASE AS TABLE_NAME, 'BASE TABLE' AS TABLE_TYPE FROM sqlite_master WHERE type = 'table')")
                        i += 7
                    ElseIf mayus = "DELETE" AndAlso tras = "*"c Then
                        sb.Append(palabra) ' DELETE * FROM de Access
                        i = siguiente + 1
                    ElseIf mayus = "F_RMDM_ULT_DIAS" AndAlso tras = "("c AndAlso (previa = "FROM" OrElse previa = "JOIN") Then
                        ' La función de tabla de la base de la tienda (047): los clientes con un bono activo que dura
                        ' hasta la fecha o más, con su forma de valor (Funciones.vb).
                        Dim cierre = sql.IndexOf(")"c, siguiente)
                        sb.Append("(SELECT clnt_codi FROM F_WEB_Bonos WHERE Activo <> 0 AND F_RMDM_Ult_Dias(" & sql.Substring(siguiente + 1, cierre - siguiente - 1) & ", FECH_CADU) <= 0)")
                        i = cierre + 1
                    ElseIf mayus = "DBO" AndAlso i < n AndAlso sql(i) = "."c AndAlso Not trasPunto Then
                        i += 1 ' dbo.tabla -> tabla
                    ElseIf i < n AndAlso sql(i) = "#"c Then
                        sb.Append("[" & palabra & "#]") ' nombre de Access con # al final (Envio#)
                        i += 1
                    ElseIf Not Base(sql, i, palabra, conexion, sb) Then
                        sb.Append(palabra)
                    End If
                    previa = mayus
                Else
                    sb.Append(ch)
                    i += 1
                End If
            End While
            cerrarLimites(0, ControlChars.Lf)
            Return New Traduccion With {.Texto = sb.ToString(), .Marcadores = marcadores}
        End Function

        Private Function EsLetra(c As Char) As Boolean
            Return Char.IsLetterOrDigit(c) OrElse c = "_"c
        End Function

        Private Function LeerPalabra(sql As String, desde As Integer) As String
            Dim j = desde
            While j < sql.Length AndAlso (EsLetra(sql(j)) OrElse sql(j) = "$"c)
                j += 1
            End While
            Return sql.Substring(desde, j - desde)
        End Function

        Private Function SaltarBlancos(sql As String, desde As Integer) As Integer
            While desde < sql.Length AndAlso Char.IsWhiteSpace(sql(desde))
                desde += 1
            End While
            Return desde
        End Function

        ''' <summary>Un número con coma decimal entre comillas ('7,2': los decimales en la cultura española) que va a una
        ''' columna de afinidad numérica de la tabla de un INSERT o UPDATE, en columna = '7,2' o en el mismo sitio de
        ''' (columnas) VALUES (...): Access con la configuración española guarda el número 7.2; SQLite guardaría el texto.</summary>
        Private Function ComaDecimal(sql As String, conexion As OleDbConnection) As String
            Dim tabla = RegularExpressions.Regex.Match(sql, "^\s*(?:INSERT\s+INTO|UPDATE)\s+(?:(?:\[[^\]]*\]|\w+)\.)*\[?([^\]\s(]+)", RegularExpressions.RegexOptions.IgnoreCase).Groups(1).Value
            If tabla = "" OrElse Not RegularExpressions.Regex.IsMatch(sql, "'-?\d+,\d+'") Then Return sql
            Dim lista = RegularExpressions.Regex.Match(sql, "\(([^)]*)\)\s*VALUES\s*\(", RegularExpressions.RegexOptions.IgnoreCase)
            Dim columnas = lista.Groups(1).Value.Split(","c)
            Dim valores = If(lista.Success, lista.Index + lista.Length, sql.Length)
            Dim k = 0
            Return RegularExpressions.Regex.Replace(sql, "(?:(\[[^\]]+\]|[\w#]+)(\s*=\s*))?'(-?\d+),(\d+)'|'(?:[^']|'')*'|,",
                Function(m)
                    If m.Value = "," AndAlso m.Index >= valores Then k += 1
                    If Not m.Groups(3).Success Then Return m.Value
                    Dim columna = If(m.Groups(1).Success, m.Groups(1).Value, If(m.Index >= valores AndAlso k < columnas.Length, columnas(k), ""))
                    Using c = conexion.Interna.CreateCommand()
                        c.CommandText = "SELECT upper(type) FROM pragma_table_info(@tabla) WHERE name = @columna COLLATE NOCASE"
                        c.Parameters.Add(New Mono.Data.Sqlite.SqliteParameter("@tabla", tabla))
                        c.Parameters.Add(New Mono.Data.Sqlite.SqliteParameter("@columna", columna.Trim().Trim("["c, "]"c)))
                        Dim tipo = CStr(If(c.ExecuteScalar(), ""))
                        ' Afinidad de SQLite: INT, o un tipo declarado que no es de texto ni BLOB.
                        If tipo.Contains("INT") OrElse Not RegularExpressions.Regex.IsMatch(tipo, "^$|CHAR|CLOB|TEXT|BLOB") Then Return m.Groups(1).Value & m.Groups(2).Value & m.Groups(3).Value & "." & m.Groups(4).Value
                    End Using
                    Return m.Value
                End Function)
        End Function

        ''' <summary>Tras TOP: n o (n), y PERCENT si lo lleva (TOP 100 PERCENT es todo: no limita).</summary>
        Private Function Top(sql As String, ByRef i As Integer, profundidad As Integer, limites As List(Of KeyValuePair(Of Integer, String))) As Boolean
            Dim j = SaltarBlancos(sql, i)
            Dim parentesis = j < sql.Length AndAlso sql(j) = "("c
            If parentesis Then j = SaltarBlancos(sql, j + 1)
            Dim numero = LeerPalabra(sql, j)
            If numero = "" OrElse Not numero.All(AddressOf Char.IsDigit) Then Return False
            j += numero.Length
            If parentesis Then
                j = SaltarBlancos(sql, j)
                If j >= sql.Length OrElse sql(j) <> ")"c Then Return False
                j += 1
            End If
            Dim k = SaltarBlancos(sql, j)
            If LeerPalabra(sql, k).Equals("PERCENT", StringComparison.OrdinalIgnoreCase) Then
                j = k + 7
            Else
                limites.Add(New KeyValuePair(Of Integer, String)(profundidad, numero))
            End If
            i = j
            Return True
        End Function

        ''' <summary>#fecha# de Access (mes/día/año primero, como Access) -> 'yyyy-MM-dd HH:mm:ss'.</summary>
        Private Function Literal(sql As String, ByRef i As Integer, sb As StringBuilder) As Boolean
            Dim j = sql.IndexOf("#"c, i + 1)
            If j < 0 OrElse j - i > 40 Then Return False
            Dim fecha = Fechas.LeerLiteral(sql.Substring(i + 1, j - i - 1))
            If Not fecha.HasValue Then Return False
            sb.Append("'" & Fechas.Texto(fecha.Value) & "'")
            i = j + 1
            Return True
        End Function

        ''' <summary>Otra base delante de la tabla: [ruta de Access].tabla, o base.dbo.tabla de SQL Server. Se adjunta con
        ''' ATTACH y se escribe su apodo; la base de la propia conexión es "main".</summary>
        Private Function Base(sql As String, ByRef i As Integer, nombre As String, conexion As OleDbConnection, sb As StringBuilder) As Boolean
            Dim resto = sql.Substring(i)
            Dim conDbo = resto.StartsWith(".dbo.", StringComparison.OrdinalIgnoreCase)
            Dim esRuta = resto.StartsWith(".") AndAlso (nombre.IndexOfAny({"\"c, "/"c, ":"c}) >= 0 OrElse
                         {".mdb", ".accdb", ".mde", ".db"}.Any(Function(e) nombre.EndsWith(e, StringComparison.OrdinalIgnoreCase)))
            If Not conDbo AndAlso Not esRuta Then Return False
            Dim ruta = RutasDatos.RutaLocal(nombre)
            Dim apodo As String = "main"
            If ruta <> conexion.Fichero AndAlso Not conexion.Adjuntas.TryGetValue(ruta, apodo) Then
                apodo = "bd" & (conexion.Adjuntas.Count + 1).ToString(CultureInfo.InvariantCulture)
                Using c = conexion.Interna.CreateCommand()
                    c.CommandText = "ATTACH DATABASE @ruta AS " & apodo
                    c.Parameters.Add(New Mono.Data.Sqlite.SqliteParameter("@ruta", ruta))
                    c.ExecuteNonQuery()
                End Using
                conexion.Adjuntas(ruta) = apodo
            End If
            sb.Append(apodo)
            If conDbo Then i += 4 ' se salta ".dbo"; queda ".tabla"
            Return True
        End Function
    End Module

End Namespace
