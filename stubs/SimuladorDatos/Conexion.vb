' Sustituto de System.Data.OleDb (y de SQL Server por OleDb) sobre SQLite, por Mono.Data.Sqlite: Access y
' SQL Server no están aquí. Una cadena de Access (Provider=Microsoft.ACE/Jet...; Data Source=fichero) abre ese
' fichero como base SQLite; una de SQL Server (Initial Catalog=X o Database=X) abre X en la carpeta de datos.
' Las rutas de Windows van a la carpeta de datos: la variable de entorno CARPETA_DATOS, o "datos" junto al
' programa. No se contacta ninguna dirección.
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb

    Public NotInheritable Class OleDbConnection
        Inherits DbConnection

        Private _cadena As String = ""
        Private _estado As ConnectionState = ConnectionState.Closed
        Private _catalogo As String = ""
        Private _origen As String = ""
        Private _proveedor As String = ""
        Friend Interna As SqliteConnection
        ''' <summary>Access guarda True como -1; SQL Server como 1.</summary>
        Friend EsAccess As Boolean = True
        ''' <summary>Bases adjuntas con ATTACH: ruta -> alias.</summary>
        Friend Adjuntas As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return _cadena
            End Get
            Set(value As String)
                ' Unlike System.Data.OleDb, which throws when the connection string names no
                ' Provider or when it is changed while the connection is open, this stub accepts
                ' any string at any time. Pieces without '=' are skipped and no error is raised.
                _cadena = If(value, "")
                Dim partes = SimuladorDatos.RutasDatos.Partes(_cadena)
                _proveedor = SimuladorDatos.RutasDatos.Valor(partes, "provider")
                _catalogo = SimuladorDatos.RutasDatos.Valor(partes, "initial catalog", "database")
                _origen = SimuladorDatos.RutasDatos.Valor(partes, "data source", "server", "dbq")
                ' Como System.Data.OleDb: |DataDirectory| es la carpeta de datos del dominio ("DataDirectory"), o la del programa.
                If _origen.StartsWith("|DataDirectory|", StringComparison.OrdinalIgnoreCase) Then _origen = CStr(If(AppDomain.CurrentDomain.GetData("DataDirectory"), AppDomain.CurrentDomain.BaseDirectory)).TrimEnd("/"c, "\"c) & _origen.Substring(15)
                Dim p = _proveedor.ToLowerInvariant()
                EsAccess = p.Contains("jet") OrElse p.Contains("ace") OrElse _catalogo = ""
            End Set
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return If(_catalogo <> "", _catalogo, _origen)
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return _origen
            End Get
        End Property

        Public ReadOnly Property Provider As String
            Get
                Return _proveedor
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                ' System.Data.OleDb throws InvalidOperationException here while the connection is
                ' closed and reports the provider's version. This stub returns the SQLite library
                ' version in any state.
                Return SqliteConnection.SQLiteVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return _estado
            End Get
        End Property

        ''' <summary>El fichero SQLite que abre esta cadena.</summary>
        Friend ReadOnly Property Fichero As String
            Get
                If _catalogo <> "" Then Return SimuladorDatos.RutasDatos.RutaLocal(_catalogo)
                If _origen = "" Then Throw New OleDbException("La cadena de conexión no indica el origen de datos: " & _cadena)
                Return SimuladorDatos.RutasDatos.RutaLocal(_origen)
            End Get
        End Property

        Public Overrides Sub Open()
            If _estado = ConnectionState.Open Then Throw New InvalidOperationException("La conexión ya está abierta.")
            SimuladorDatos.FuncionesAccess.Registrar()
            Try
                Interna = New SqliteConnection("Data Source=" & Fichero & ";Version=3;")
                Interna.Open()
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, ex)
            End Try
            Adjuntas.Clear()
            _estado = ConnectionState.Open
            OnStateChange(New StateChangeEventArgs(ConnectionState.Closed, ConnectionState.Open))
        End Sub

        Public Overrides Sub Close()
            If _estado = ConnectionState.Closed Then Return
            Interna.Close()
            Interna = Nothing
            _estado = ConnectionState.Closed
            OnStateChange(New StateChangeEventArgs(ConnectionState.Open, ConnectionState.Closed))
        End Sub

        Public Overrides Sub ChangeDatabase(databaseName As String)
            ' System.Data.OleDb throws InvalidOperationException when the connection is not open.
            ' Here a closed connection only records the new catalog, and an open one is closed and
            ' reopened on the new file.
            Dim abierta = _estado = ConnectionState.Open
            Close()
            _catalogo = databaseName
            If abierta Then Open()
        End Sub

        ''' <summary>
        ''' Solo DataSourceInformation, que pide OleDbCommandBuilder.GetInsertCommand(True) (055): sin nombres de
        ''' parámetro (longitud 0), así que el generador usa los ? por posición.
        ''' </summary>
        Public Overrides Function GetSchema(collectionName As String) As DataTable
            ' The collectionName argument only names the table. Every collection gets the same
            ' one-row parameter-marker table, whereas the real GetSchema returns the requested
            ' collection and throws for an unknown one.
            Dim tabla As New DataTable(collectionName)
            tabla.Columns.Add("ParameterMarkerFormat", GetType(String))
            tabla.Columns.Add("ParameterNamePattern", GetType(String))
            tabla.Columns.Add("ParameterNameMaxLength", GetType(Integer))
            tabla.Rows.Add("?", Nothing, 0)
            Return tabla
        End Function

        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            Return BeginTransaction(isolationLevel)
        End Function

        Public Shadows Function BeginTransaction() As OleDbTransaction
            Return BeginTransaction(IsolationLevel.ReadCommitted)
        End Function

        Public Shadows Function BeginTransaction(isolationLevel As IsolationLevel) As OleDbTransaction
            ' The isolation level is only stored for the IsolationLevel property. The SQLite
            ' transaction is started the same way whatever level is asked for.
            Return New OleDbTransaction(Me, Interna.BeginTransaction(), isolationLevel)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return CreateCommand()
        End Function

        Public Shadows Function CreateCommand() As OleDbCommand
            Return New OleDbCommand("", Me)
        End Function

        ''' <summary>Sólo OleDbSchemaGuid.Tables: las tablas (y vistas) de la base, filtradas por TABLE_TYPE.</summary>
        Public Function GetOleDbSchemaTable(schema As Guid, restrictions As Object()) As DataTable
            ' Other schema GUIDs throw NotSupportedException here. Only the fourth restriction,
            ' TABLE_TYPE, is applied, and only four columns are returned, fewer than
            ' System.Data.OleDb gives.
            If schema <> OleDbSchemaGuid.Tables Then Throw New NotSupportedException("GetOleDbSchemaTable: sólo OleDbSchemaGuid.Tables.")
            Dim tabla As New DataTable("Tables")
            For Each nombre In {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE"}
                tabla.Columns.Add(nombre, GetType(String))
            Next
            Dim tipo As String = Nothing
            If restrictions IsNot Nothing AndAlso restrictions.Length > 3 AndAlso restrictions(3) IsNot Nothing Then tipo = CStr(restrictions(3))
            Using c = Interna.CreateCommand()
                c.CommandText = "SELECT name, upper(type) FROM sqlite_master WHERE type IN ('table','view') AND name NOT LIKE 'sqlite%' ORDER BY name"
                Using r = c.ExecuteReader()
                    While r.Read()
                        If tipo Is Nothing OrElse String.Equals(tipo, r.GetString(1), StringComparison.OrdinalIgnoreCase) Then
                            tabla.Rows.Add(DBNull.Value, DBNull.Value, r.GetString(0), r.GetString(1))
                        End If
                    End While
                End Using
            End Using
            Return tabla
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public NotInheritable Class OleDbTransaction
        Inherits DbTransaction

        Private ReadOnly _conexion As OleDbConnection
        Private ReadOnly _nivel As IsolationLevel
        Friend ReadOnly Interna As SqliteTransaction

        Friend Sub New(conexion As OleDbConnection, interna As SqliteTransaction, nivel As IsolationLevel)
            _conexion = conexion
            Me.Interna = interna
            _nivel = nivel
        End Sub

        Public Shadows ReadOnly Property Connection As OleDbConnection
            Get
                Return _conexion
            End Get
        End Property

        Protected Overrides ReadOnly Property DbConnection As DbConnection
            Get
                Return _conexion
            End Get
        End Property

        Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
            Get
                Return _nivel
            End Get
        End Property

        Public Overrides Sub Commit()
            Interna.Commit()
        End Sub

        Public Overrides Sub Rollback()
            Interna.Rollback()
        End Sub
    End Class

    Public NotInheritable Class OleDbSchemaGuid
        Public Shared ReadOnly Tables As New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")
    End Class

    <Serializable>
    Public NotInheritable Class OleDbException
        Inherits DbException

        Public Sub New(mensaje As String, Optional interna As Exception = Nothing)
            MyBase.New(mensaje, interna)
        End Sub
    End Class

End Namespace

Namespace SimuladorDatos

    ''' <summary>Lectura de cadenas de conexión y paso de rutas de Windows a la carpeta de datos.</summary>
    Friend Module RutasDatos

        ''' <summary>Pares clave=valor de la cadena; las claves en minúsculas. Lo que no lleva '=' se ignora.</summary>
        Function Partes(cadena As String) As Dictionary(Of String, String)
            Dim d As New Dictionary(Of String, String)
            For Each trozo In cadena.Split(";"c)
                Dim i = trozo.IndexOf("="c)
                If i <= 0 Then Continue For
                d(trozo.Substring(0, i).Trim().ToLowerInvariant()) = trozo.Substring(i + 1).Trim().Trim(""""c, "'"c).Trim()
            Next
            Return d
        End Function

        Function Valor(partes As Dictionary(Of String, String), ParamArray claves As String()) As String
            For Each clave In claves
                If partes.ContainsKey(clave) AndAlso partes(clave) <> "" Then Return partes(clave)
            Next
            Return ""
        End Function

        Function CarpetaDatos() As String
            Dim carpeta = Environment.GetEnvironmentVariable("CARPETA_DATOS")
            If String.IsNullOrEmpty(carpeta) Then carpeta = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "datos")
            Directory.CreateDirectory(carpeta)
            Return carpeta
        End Function

        ''' <summary>Una ruta de Unix cuya carpeta existe queda igual; cualquier otra (C:\..., \\servidor\..., relativa)
        ''' pasa a la carpeta de datos con su nombre de fichero.</summary>
        Function RutaLocal(ruta As String) As String
            ruta = ruta.Trim()
            If ruta.StartsWith("/") AndAlso Not ruta.Contains("\") AndAlso Directory.Exists(Path.GetDirectoryName(ruta)) Then Return ruta
            Dim nombre = ruta.Replace("\", "/").TrimEnd("/"c)
            nombre = nombre.Substring(nombre.LastIndexOf("/"c) + 1)
            If nombre.Length > 1 AndAlso nombre(1) = ":"c Then nombre = nombre.Substring(2)
            Return Path.Combine(CarpetaDatos(), nombre)
        End Function
    End Module

End Namespace
