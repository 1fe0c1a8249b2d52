' Sustituto de System.Data.OleDb sobre SQLite (Access y SQL Server no están aquí): el lector guarda en memoria lo
' que devolvió Mono.Data.Sqlite, con los tipos por el tipo declarado de cada columna (DATETIME da Date, BIT/YESNO
' da Boolean, REAL da Double).
Imports System.Data.Common
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb

    ''' <summary>
    ''' Builds a reader over stored rows: the constructor reads every result set of the
    ''' SqliteDataReader into memory and closes it, so Read, NextResult and the getters move over
    ''' those rows and do not stream them as the OleDb reader does. Each column's type comes from
    ''' its declared SQLite type. Columns with no declared type, such as expressions, take the type
    ''' of the values read, and that type is written back into the schema table's DataType column.
    ''' </summary>
    Public NotInheritable Class OleDbDataReader
        Inherits DbDataReader

        Private Class Resultado
            Public Nombres As String()
            Public Tipos As Type()
            Public Declarados As String()
            Public Esquema As DataTable
            Public Filas As New List(Of Object())
        End Class

        Private ReadOnly _resultados As New List(Of Resultado)
        Private ReadOnly _afectadas As Integer
        Private ReadOnly _conexionACerrar As OleDbConnection
        Private _actual As Integer
        Private _fila As Integer = -1
        Private _cerrado As Boolean

        Friend Sub New(r As SqliteDataReader, conexionACerrar As OleDbConnection)
            _conexionACerrar = conexionACerrar
            Do
                _resultados.Add(Leer(r))
            Loop While r.NextResult()
            r.Close()
            _afectadas = r.RecordsAffected
        End Sub

        Private Shared Function Leer(r As SqliteDataReader) As Resultado
            Dim res As New Resultado
            Dim n = r.FieldCount
            ReDim res.Nombres(n - 1), res.Tipos(n - 1), res.Declarados(n - 1)
            res.Esquema = If(n > 0, r.GetSchemaTable(), Nothing)
            Dim expresiones = 0
            For i = 0 To n - 1
                res.Nombres(i) = r.GetName(i)
                ' Access llama Expr1000, Expr1001... a las columnas calculadas sin alias; SQLite les da el texto de la expresión.
                If Not Text.RegularExpressions.Regex.IsMatch(res.Nombres(i), "^[\w ]+$") Then res.Nombres(i) = "Expr" & (1000 + expresiones) : expresiones += 1
                res.Declarados(i) = If(TryCast(res.Esquema.Rows(i)("DataTypeName"), String), "").Trim()
                res.Tipos(i) = If(res.Declarados(i) = "", Nothing, r.GetFieldType(i))
                If res.Tipos(i) Is GetType(Single) Then res.Tipos(i) = GetType(Double)
            Next
            While r.Read()
                Dim fila(n - 1) As Object
                For i = 0 To n - 1
                    fila(i) = Valor(r, i, res.Tipos(i))
                Next
                res.Filas.Add(fila)
            End While
            ' Columnas sin tipo declarado (expresiones): el tipo de sus valores.
            For i = 0 To n - 1
                If res.Tipos(i) IsNot Nothing Then Continue For
                For Each fila In res.Filas
                    If TypeOf fila(i) Is DBNull Then Continue For
                    If res.Tipos(i) Is Nothing OrElse TypeOf fila(i) Is Double Then res.Tipos(i) = fila(i).GetType()
                Next
                If res.Tipos(i) Is Nothing Then res.Tipos(i) = GetType(String)
            Next
            If res.Esquema IsNot Nothing Then
                For i = 0 To n - 1
                    res.Esquema.Rows(i)("DataType") = res.Tipos(i)
                Next
            End If
            Return res
        End Function

        Private Shared Function Valor(r As SqliteDataReader, i As Integer, tipo As Type) As Object
            If r.IsDBNull(i) Then Return DBNull.Value
            Try
                If tipo Is GetType(Double) Then Return r.GetDouble(i)
                If tipo IsNot GetType(Date) Then Return r.GetValue(i)
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException
            End Try
            ' Fechas (y valores que no casan con el tipo declarado): se leen como texto y se convierten.
            Dim texto As String
            Try
                texto = r.GetString(i)
            Catch ex As Exception
                Return DBNull.Value
            End Try
            If tipo Is GetType(Date) Then
                Dim fecha = SimuladorDatos.Fechas.Leer(texto)
                Return If(fecha.HasValue, CObj(fecha.Value), DBNull.Value)
            End If
            Try
                Return Convert.ChangeType(texto, tipo, CultureInfo.InvariantCulture)
            Catch ex As Exception
                Return DBNull.Value
            End Try
        End Function

        Private ReadOnly Property Actual As Resultado
            Get
                Return _resultados(_actual)
            End Get
        End Property

        Private ReadOnly Property FilaActual As Object()
            Get
                If _fila < 0 OrElse _fila >= Actual.Filas.Count Then Throw New InvalidOperationException("No hay datos para la fila o columna.")
                Return Actual.Filas(_fila)
            End Get
        End Property

        Public Overrides Function Read() As Boolean
            If _cerrado Then Throw New InvalidOperationException("El lector está cerrado.")
            If _fila < Actual.Filas.Count Then _fila += 1
            Return _fila < Actual.Filas.Count
        End Function

        Public Overrides Function NextResult() As Boolean
            If _actual + 1 >= _resultados.Count Then Return False
            _actual += 1
            _fila = -1
            Return True
        End Function

        Public Overrides Sub Close()
            If _cerrado Then Return
            _cerrado = True
            If _conexionACerrar IsNot Nothing Then _conexionACerrar.Close()
        End Sub

        Public Overrides Function GetSchemaTable() As DataTable
            Return Actual.Esquema
        End Function

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return Actual.Nombres.Length
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return Actual.Filas.Count > 0
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return _cerrado
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return _afectadas
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Overrides Function GetName(ordinal As Integer) As String
            Return Actual.Nombres(ordinal)
        End Function

        Public Overrides Function GetOrdinal(name As String) As Integer
            Dim i = Array.FindIndex(Actual.Nombres, Function(n) String.Equals(n, name, StringComparison.OrdinalIgnoreCase))
            If i < 0 Then Throw New IndexOutOfRangeException(name)
            Return i
        End Function

        Public Overrides Function GetFieldType(ordinal As Integer) As Type
            Return Actual.Tipos(ordinal)
        End Function

        Public Overrides Function GetDataTypeName(ordinal As Integer) As String
            Return If(Actual.Declarados(ordinal) <> "", Actual.Declarados(ordinal), Actual.Tipos(ordinal).Name)
        End Function

        Public Overrides Function GetValue(ordinal As Integer) As Object
            Return FilaActual(ordinal)
        End Function

        Public Overrides Function GetValues(values As Object()) As Integer
            Dim n = Math.Min(values.Length, FieldCount)
            Array.Copy(FilaActual, values, n)
            Return n
        End Function

        Public Overrides Function IsDBNull(ordinal As Integer) As Boolean
            Return TypeOf GetValue(ordinal) Is DBNull
        End Function

        Public Overrides Function GetBoolean(ordinal As Integer) As Boolean
            ' Convert.ToBoolean converts whatever value is stored, such as text or a number. The
            ' OleDb reader's typed getters throw InvalidCastException unless the stored value
            ' already has that type. The other Convert-based getters below behave the same way.
            Return Convert.ToBoolean(GetValue(ordinal))
        End Function

        Public Overrides Function GetByte(ordinal As Integer) As Byte
            Return Convert.ToByte(GetValue(ordinal))
        End Function

        Public Overrides Function GetBytes(ordinal As Integer, dataOffset As Long, buffer As Byte(), bufferOffset As Integer, length As Integer) As Long
            Dim datos = CType(GetValue(ordinal), Byte())
            If buffer Is Nothing Then Return datos.Length
            Dim n = CInt(Math.Max(0, Math.Min(length, datos.Length - dataOffset)))
            Array.Copy(datos, dataOffset, buffer, bufferOffset, n)
            Return n
        End Function

        Public Overrides Function GetChar(ordinal As Integer) As Char
            Return Convert.ToChar(GetValue(ordinal))
        End Function

        Public Overrides Function GetChars(ordinal As Integer, dataOffset As Long, buffer As Char(), bufferOffset As Integer, length As Integer) As Long
            Dim texto = GetString(ordinal)
            If buffer Is Nothing Then Return texto.Length
            Dim n = CInt(Math.Max(0, Math.Min(length, texto.Length - dataOffset)))
            texto.CopyTo(CInt(dataOffset), buffer, bufferOffset, n)
            Return n
        End Function

        Public Overrides Function GetDateTime(ordinal As Integer) As Date
            Return Convert.ToDateTime(GetValue(ordinal))
        End Function

        Public Overrides Function GetDecimal(ordinal As Integer) As Decimal
            Return Convert.ToDecimal(GetValue(ordinal))
        End Function

        Public Overrides Function GetDouble(ordinal As Integer) As Double
            Return Convert.ToDouble(GetValue(ordinal))
        End Function

        Public Overrides Function GetFloat(ordinal As Integer) As Single
            Return Convert.ToSingle(GetValue(ordinal))
        End Function

        Public Overrides Function GetGuid(ordinal As Integer) As Guid
            Dim v = GetValue(ordinal)
            Return If(TypeOf v Is Guid, CType(v, Guid), New Guid(CStr(v)))
        End Function

        Public Overrides Function GetInt16(ordinal As Integer) As Short
            Return Convert.ToInt16(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt32(ordinal As Integer) As Integer
            Return Convert.ToInt32(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt64(ordinal As Integer) As Long
            Return Convert.ToInt64(GetValue(ordinal))
        End Function

        Public Overrides Function GetString(ordinal As Integer) As String
            ' A DBNull value gives an empty string here through Convert.ToString, where the OleDb
            ' reader's GetString throws.
            Return Convert.ToString(GetValue(ordinal), CultureInfo.CurrentCulture)
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function
    End Class

End Namespace
