' Sustituto de System.Data.OleDb sobre SQLite (Access y SQL Server no están aquí): la orden traduce su SQL de
' Access / T-SQL a SQLite (SimuladorDatos.TraductorSql) y la ejecuta con Mono.Data.Sqlite. Los parámetros van por
' posición, como en OleDb: el primer ? o @nombre del texto toma el primer parámetro de la colección.
Imports System.Data.Common
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb

    Public NotInheritable Class OleDbCommand
        Inherits DbCommand

        Private _texto As String = ""
        Private _conexion As OleDbConnection
        Private _transaccion As OleDbTransaction
        Private ReadOnly _parametros As New OleDbParameterCollection()

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String)
            _texto = cmdText
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            _texto = cmdText
            _conexion = connection
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection, transaction As OleDbTransaction)
            Me.New(cmdText, connection)
            _transaccion = transaction
        End Sub

        Public Overrides Property CommandText As String
            Get
                Return _texto
            End Get
            Set(value As String)
                _texto = If(value, "")
            End Set
        End Property

        Public Overrides Property CommandTimeout As Integer = 30
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean = True
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.Both

        Public Shadows Property Connection As OleDbConnection
            Get
                Return _conexion
            End Get
            Set(value As OleDbConnection)
                _conexion = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return _conexion
            End Get
            Set(value As DbConnection)
                _conexion = CType(value, OleDbConnection)
            End Set
        End Property

        Public Shadows Property Transaction As OleDbTransaction
            Get
                Return _transaccion
            End Get
            Set(value As OleDbTransaction)
                _transaccion = value
            End Set
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return _transaccion
            End Get
            Set(value As DbTransaction)
                _transaccion = CType(value, OleDbTransaction)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return _parametros
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return _parametros
            End Get
        End Property

        Public Shadows Function CreateParameter() As OleDbParameter
            Return New OleDbParameter()
        End Function

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return CreateParameter()
        End Function

        ''' <summary>
        ''' Does nothing, where the library's Cancel tries to stop a running command.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub

        ''' <summary>
        ''' Does nothing, not even the open-connection check the library's Prepare makes; that check
        ''' only happens on execution, in Preparar.
        ''' </summary>
        Public Overrides Sub Prepare()
        End Sub

        Public Overrides Function ExecuteNonQuery() As Integer
            Using c = Preparar()
                Try
                    Return c.ExecuteNonQuery()
                Catch ex As SqliteException
                    Throw New OleDbException(ex.Message, ex)
                End Try
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using lector = ExecuteReader()
                If lector.Read() AndAlso lector.FieldCount > 0 Then Return lector.GetValue(0)
                Return Nothing
            End Using
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        ''' <summary>Lee todo el resultado y cierra la orden de SQLite enseguida: un lector que el código no cierra no
        ''' deja la base bloqueada.</summary>
        Public Shadows Function ExecuteReader(behavior As CommandBehavior) As OleDbDataReader
            Using c = Preparar()
                Try
                    Using r = c.ExecuteReader(behavior And Not CommandBehavior.CloseConnection)
                        Return New OleDbDataReader(r, If((behavior And CommandBehavior.CloseConnection) <> 0, _conexion, Nothing))
                    End Using
                Catch ex As SqliteException
                    Throw New OleDbException(ex.Message, ex)
                End Try
            End Using
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            Return ExecuteReader(behavior)
        End Function

        Private Function Preparar() As SqliteCommand
            If _conexion Is Nothing Then Throw New InvalidOperationException("La propiedad Connection no se ha inicializado.")
            If _conexion.State <> ConnectionState.Open Then Throw New InvalidOperationException("La orden necesita una conexión abierta y disponible. El estado actual de la conexión es " & _conexion.State.ToString() & ".")
            Dim traduccion = SimuladorDatos.TraductorSql.Traducir(_texto, _conexion)
            Dim c = _conexion.Interna.CreateCommand()
            c.CommandText = traduccion.Texto
            c.CommandTimeout = CommandTimeout
            If _transaccion IsNot Nothing Then c.Transaction = _transaccion.Interna
            If traduccion.Marcadores > _parametros.Count Then Throw New OleDbException("No se ha dado valor a uno o más parámetros requeridos.")
            For i = 0 To traduccion.Marcadores - 1
                ' Only each parameter's value reaches SQLite: Direction is ignored, so Output and
                ' ReturnValue parameters are never filled back as the library fills them, and
                ' parameters beyond the markers are left unused.
                c.Parameters.Add(New SqliteParameter("@p" & i, ValorSqlite(_parametros(i))))
            Next
            Return c
        End Function

        ''' <summary>Fechas como texto 'yyyy-MM-dd HH:mm:ss'; True como -1 en Access (1 en SQL Server); Decimal como Double.</summary>
        Private Function ValorSqlite(p As OleDbParameter) As Object
            Dim v = p.Value
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
            If p.OleDbType = OleDbType.Date AndAlso TypeOf v Is String Then v = Date.Parse(CStr(v), CultureInfo.CurrentCulture)
            If TypeOf v Is Date Then Return SimuladorDatos.Fechas.Texto(CDate(v))
            If TypeOf v Is Boolean Then Return If(CBool(v), If(_conexion.EsAccess, -1, 1), 0)
            If TypeOf v Is Decimal Then Return CDbl(v)
            Return v
        End Function
    End Class

    ''' <summary>
    ''' Only four of the library's OleDbType members exist here, so code naming any other member
    ''' does not compile against this stub.
    ''' </summary>
    Public Enum OleDbType
        [Date] = 7
        [Double] = 5
        VarWChar = 202
        LongVarWChar = 203
    End Enum

    Public NotInheritable Class OleDbParameter
        Inherits DbParameter

        Private _valor As Object
        Private _tipo As OleDbType = OleDbType.VarWChar
        Private _dbType As DbType = DbType.String
        Private _nombre As String = ""
        Private _columna As String = ""

        Public Sub New()
        End Sub

        ''' <summary>
        ''' The library infers OleDbType from the value; here it stays VarWChar, and ValorSqlite
        ''' converts by the value's runtime type instead.
        ''' </summary>
        Public Sub New(name As String, value As Object)
            _nombre = name
            Me.Value = value
        End Sub

        Public Sub New(name As String, dataType As OleDbType)
            _nombre = name
            OleDbType = dataType
        End Sub

        Public Sub New(name As String, dataType As OleDbType, size As Integer)
            Me.New(name, dataType)
            Me.Size = size
        End Sub

        Public Sub New(name As String, dataType As OleDbType, size As Integer, srcColumn As String)
            Me.New(name, dataType, size)
            SourceColumn = srcColumn
        End Sub

        Public Sub New(parameterName As String, dbType As OleDbType, size As Integer, direction As ParameterDirection,
                       precision As Byte, scale As Byte, sourceColumn As String, sourceVersion As DataRowVersion,
                       sourceColumnNullMapping As Boolean, value As Object)
            Me.New(parameterName, dbType, size, sourceColumn)
            Me.Direction = direction
            Me.Precision = precision
            Me.Scale = scale
            Me.SourceVersion = sourceVersion
            Me.SourceColumnNullMapping = sourceColumnNullMapping
            Me.Value = value
        End Sub

        Public Property OleDbType As OleDbType
            Get
                Return _tipo
            End Get
            Set(value As OleDbType)
                _tipo = value
                Select Case value
                    Case OleDbType.Date : _dbType = DbType.DateTime
                    Case OleDbType.Double : _dbType = DbType.Double
                    Case Else : _dbType = DbType.String
                End Select
            End Set
        End Property

        Public Overrides Property DbType As DbType
            Get
                Return _dbType
            End Get
            Set(value As DbType)
                ' Unlike the library, setting DbType does not change OleDbType to match, and
                ' ValorSqlite only looks at OleDbType.
                _dbType = value
            End Set
        End Property

        Public Overrides Sub ResetDbType()
            OleDbType = OleDbType.VarWChar
        End Sub

        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current
        Public Overrides Property Precision As Byte
        Public Overrides Property Scale As Byte

        Public Overrides Property ParameterName As String
            Get
                Return _nombre
            End Get
            Set(value As String)
                _nombre = If(value, "")
            End Set
        End Property

        Public Overrides Property SourceColumn As String
            Get
                Return _columna
            End Get
            Set(value As String)
                _columna = If(value, "")
            End Set
        End Property

        Public Overrides Property Value As Object
            Get
                Return _valor
            End Get
            Set(value As Object)
                _valor = value
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return _nombre
        End Function
    End Class

    Public NotInheritable Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly _lista As New List(Of OleDbParameter)

        Friend Sub New()
        End Sub

        ''' <summary>
        ''' There is no check for Nothing or for a parameter already in another collection, both of
        ''' which the library rejects with an exception; here they are stored, and a Nothing entry
        ''' can fail later in Preparar.
        ''' </summary>
        Public Overloads Function Add(value As OleDbParameter) As OleDbParameter
            _lista.Add(value)
            Return value
        End Function

        Public Overloads Function Add(parameterName As String, oleDbType As OleDbType) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, oleDbType))
        End Function

        Public Overloads Function Add(parameterName As String, oleDbType As OleDbType, size As Integer) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, oleDbType, size))
        End Function

        Public Overloads Function Add(parameterName As String, oleDbType As OleDbType, size As Integer, sourceColumn As String) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, oleDbType, size, sourceColumn))
        End Function

        Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, value))
        End Function

        Public Overloads Overrides Function Add(value As Object) As Integer
            _lista.Add(CType(value, OleDbParameter))
            Return _lista.Count - 1
        End Function

        Public Overrides Sub AddRange(values As Array)
            For Each v In values
                Add(v)
            Next
        End Sub

        Default Public Shadows Property Item(index As Integer) As OleDbParameter
            Get
                Return _lista(index)
            End Get
            Set(value As OleDbParameter)
                _lista(index) = value
            End Set
        End Property

        Default Public Shadows Property Item(parameterName As String) As OleDbParameter
            Get
                ' An unknown name gives IndexOf -1, and List then throws
                ' ArgumentOutOfRangeException, where the library throws IndexOutOfRangeException;
                ' the other members that look up by name do the same.
                Return _lista(IndexOf(parameterName))
            End Get
            Set(value As OleDbParameter)
                _lista(IndexOf(parameterName)) = value
            End Set
        End Property

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return _lista.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return _lista
            End Get
        End Property

        Public Overrides Sub Clear()
            _lista.Clear()
        End Sub

        Public Overrides Function Contains(value As Object) As Boolean
            Return _lista.Contains(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function Contains(value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(array As Array, index As Integer)
            CType(_lista, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return _lista.GetEnumerator()
        End Function

        Protected Overrides Function GetParameter(index As Integer) As DbParameter
            Return _lista(index)
        End Function

        Protected Overrides Function GetParameter(parameterName As String) As DbParameter
            Return _lista(IndexOf(parameterName))
        End Function

        Public Overrides Function IndexOf(value As Object) As Integer
            Return _lista.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function IndexOf(parameterName As String) As Integer
            Return _lista.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(index As Integer, value As Object)
            _lista.Insert(index, CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub Remove(value As Object)
            ' A parameter that is not in the list is ignored silently, where the library throws
            ' ArgumentException.
            _lista.Remove(CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub RemoveAt(index As Integer)
            _lista.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(parameterName As String)
            _lista.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Sub SetParameter(index As Integer, value As DbParameter)
            _lista(index) = CType(value, OleDbParameter)
        End Sub

        Protected Overrides Sub SetParameter(parameterName As String, value As DbParameter)
            _lista(IndexOf(parameterName)) = CType(value, OleDbParameter)
        End Sub
    End Class

End Namespace
