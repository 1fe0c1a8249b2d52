' Sustituto de System.Data.OleDb sobre SQLite (Access y SQL Server no están aquí): las funciones de Access y T-SQL
' que llama el SQL de las partes, registradas en SQLite, y las fechas, que se guardan como texto 'yyyy-MM-dd HH:mm:ss'.
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace SimuladorDatos

    Friend Module Fechas
        Private ReadOnly Iso As String() = {"yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd HH:mm", "yyyy-MM-dd",
                                            "yyyy-MM-ddTHH:mm:ss.FFFFFFFK", "yyyy-MM-ddTHH:mm:ss"}
        ''' <summary>Los literales #...# de Access: mes/día/año antes que día/mes/año, como Access; también sólo la hora.</summary>
        Private ReadOnly DeAccess As String() = {"M/d/yyyy", "M/d/yyyy H:mm:ss", "M/d/yyyy H:mm", "M/d/yyyy h:mm:ss tt", "M/d/yy",
                                                 "yyyy-M-d", "yyyy-M-d H:mm:ss", "yyyy/M/d", "yyyy/M/d H:mm:ss",
                                                 "d/M/yyyy", "d/M/yyyy H:mm:ss", "d/M/yyyy H:mm", "d-M-yyyy", "d.M.yyyy",
                                                 "H:mm", "H:mm:ss"}

        Function Texto(fecha As Date) As String
            Return fecha.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        End Function

        ''' <summary>Un valor guardado: ISO; si no, como lo escriba la cultura del programa; si no, como un #literal#.</summary>
        Function Leer(valor As String) As Date?
            Dim fecha As Date
            If Date.TryParseExact(valor.Trim(), Iso, CultureInfo.InvariantCulture, DateTimeStyles.None, fecha) OrElse
               Date.TryParse(valor, CultureInfo.CurrentCulture, DateTimeStyles.None, fecha) Then Return fecha
            Return LeerLiteral(valor)
        End Function

        Function LeerLiteral(valor As String) As Date?
            Dim fecha As Date
            If Date.TryParseExact(valor.Trim(), DeAccess, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, fecha) Then Return fecha
            Return Nothing
        End Function

        Function DeValor(valor As Object) As Date?
            If TypeOf valor Is Date Then Return CDate(valor)
            If TypeOf valor Is String Then Return Leer(CStr(valor))
            Return Nothing
        End Function
    End Module

    Friend Module FuncionesAccess
        Private _registradas As Boolean

        ''' <summary>Registra en Mono.Data.Sqlite las funciones de este ensamblado (antes de abrir la primera conexión).</summary>
        Sub Registrar()
            If _registradas Then Return
            _registradas = True
            For Each tipo In GetType(FuncionesAccess).Assembly.GetTypes()
                If tipo.IsDefined(GetType(SqliteFunctionAttribute), False) Then SqliteFunction.RegisterFunction(tipo)
            Next
        End Sub
    End Module

    <SqliteFunction(Name:="Now", Arguments:=0, FuncType:=FunctionType.Scalar)>
    Friend Class FuncionNow
        Inherits SqliteFunction
        Public Overrides Function Invoke(args As Object()) As Object
            Return Fechas.Texto(Date.Now)
        End Function
    End Class

    <SqliteFunction(Name:="GetDate", Arguments:=0, FuncType:=FunctionType.Scalar)>
    Friend Class FuncionGetDate
        Inherits SqliteFunction
        Public Overrides Function Invoke(args As Object()) As Object
            Return Fechas.Texto(Date.Now)
        End Function
    End Class

    <SqliteFunction(Name:="GetUtcDate", Arguments:=0, FuncType:=FunctionType.Scalar)>
    Friend Class FuncionGetUtcDate
        Inherits SqliteFunction
        Public Overrides Function Invoke(args As Object()) As Object
            Return Fechas.Texto(Date.UtcNow)
        End Function
    End Class

    ''' <summary>IsNull(x) de Access (True si x es nulo) e ISNULL(x, y) de T-SQL (y si x es nulo).</summary>
    <SqliteFunction(Name:="EsNulo", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class FuncionEsNulo
        Inherits SqliteFunction
        Public Overrides Function Invoke(args As Object()) As Object
            Dim nulo = args(0) Is Nothing OrElse TypeOf args(0) Is DBNull
            If args.Length = 1 Then Return If(nulo, -1, 0)
            Return If(nulo, args(1), args(0))
        End Function
    End Class

    <SqliteFunction(Name:="Month", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FuncionMonth
        Inherits SqliteFunction
        Public Overrides Function Invoke(args As Object()) As Object
            Dim fecha = Fechas.DeValor(args(0))
            Return If(fecha.HasValue, CObj(fecha.Value.Month), DBNull.Value)
        End Function
    End Class

    <SqliteFunction(Name:="Year", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FuncionYear
        Inherits SqliteFunction
        Public Overrides Function Invoke(args As Object()) As Object
            Dim fecha = Fechas.DeValor(args(0))
            Return If(fecha.HasValue, CObj(fecha.Value.Year), DBNull.Value)
        End Function
    End Class

    <SqliteFunction(Name:="Space", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FuncionSpace
        Inherits SqliteFunction
        Public Overrides Function Invoke(args As Object()) As Object
            Return New String(" "c, Convert.ToInt32(args(0)))
        End Function
    End Class

    ''' <summary>CONVERT(tipo, valor) de T-SQL: a Date, el día 'yyyy-MM-dd' (el texto se lee mes/día/año primero, como
    ''' SQL Server en inglés); a otro tipo, el valor tal cual.</summary>
    <SqliteFunction(Name:="CONVERT", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class FuncionConvert
        Inherits SqliteFunction
        Public Overrides Function Invoke(args As Object()) As Object
            If Not CStr(args(0)).StartsWith("Date", StringComparison.OrdinalIgnoreCase) Then Return args(1)
            Dim fecha = If(TypeOf args(1) Is String, Fechas.LeerLiteral(CStr(args(1))), Fechas.DeValor(args(1)))
            If fecha.HasValue Then Return fecha.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
            Return Nothing
        End Function
    End Class

    ''' <summary>quitaracentos(texto): la función de la base del producto con que la rejilla de productos (034
    ''' Principal.cargarGridProductos) compara los nombres sin tildes ni diéresis.</summary>
    <SqliteFunction(Name:="quitaracentos", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FuncionQuitarAcentos
        Inherits SqliteFunction
        Public Overrides Function Invoke(args As Object()) As Object
            If args(0) Is Nothing OrElse TypeOf args(0) Is DBNull Then Return DBNull.Value
            Dim descompuesto = args(0).ToString().Normalize(Text.NormalizationForm.FormD)
            Return New String(descompuesto.Where(Function(c) CharUnicodeInfo.GetUnicodeCategory(c) <> UnicodeCategory.NonSpacingMark).ToArray()).Normalize(Text.NormalizationForm.FormC)
        End Function
    End Class

    ''' <summary>CONCAT(a, b, ...) y chr(n), con que la rejilla textil de 034 (Principal.cargarGridProductos) forma el nombre
    ''' con su talla: CONCAT une los textos y toma un nulo como texto vacío; chr(n), el carácter de código n.</summary>
    <SqliteFunction(Name:="CONCAT", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class FuncionConcat
        Inherits SqliteFunction
        Public Overrides Function Invoke(args As Object()) As Object
            Return String.Concat(args.Select(Function(a) If(TypeOf a Is DBNull, "", Convert.ToString(a, CultureInfo.CurrentCulture))))
        End Function
    End Class

    <SqliteFunction(Name:="chr", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FuncionChr
        Inherits SqliteFunction
        Public Overrides Function Invoke(args As Object()) As Object
            Return CStr(ChrW(Convert.ToInt32(args(0))))
        End Function
    End Class

    ''' <summary>F_RMDM_Ult_Dias(fecha, caducidad): la función de la base de la tienda con que 047 (cmdCadBonos_Click) lista
    ''' los bonos que caducan: los días que van de la caducidad del bono a la fecha (dias_ultimacita; negativos si aún no
    ''' ha caducado). Las fechas entre comillas se leen como los literales de Access (mes/día/año primero). Su forma de
    ''' tabla, F_RMDM_Ult_Dias(fecha), la escribe TraductorSql con ésta: los clientes con un bono activo que dura hasta
    ''' esa fecha o más.</summary>
    <SqliteFunction(Name:="F_RMDM_Ult_Dias", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class FuncionUltDias
        Inherits SqliteFunction
        Public Overrides Function Invoke(args As Object()) As Object
            Dim leidas = args.Select(Function(a) If(TypeOf a Is String, If(Fechas.LeerLiteral(CStr(a)), Fechas.Leer(CStr(a))), Fechas.DeValor(a))).ToArray()
            If Not leidas(0).HasValue OrElse Not leidas(1).HasValue Then Return DBNull.Value
            Return CLng((leidas(0).Value.Date - leidas(1).Value.Date).TotalDays)
        End Function
    End Class

End Namespace
