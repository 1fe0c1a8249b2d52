Imports Npgsql
Imports System.Text.RegularExpressions

''' <summary>
''' Clase que gestiona la conexión a Base de datos PostgreSQL
''' </summary>
Partial Public Class ConexionBD
    ''' <summary>
    ''' Atributo con la conexión activa NpgsqlConnection
    ''' </summary>
    Public Property _conexion As NpgsqlConnection
    Private num_separador_decimal As String
    Private conexionCorrecta As Boolean = False '23/04/18

    ''' <summary>
    ''' Constructor que recibe una conexión NpgsqlConnection
    ''' </summary>
    ''' <param name="Conexion">Conexión NpgsqlConnection</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal Conexion As NpgsqlConnection)
        _conexion = Conexion
        num_separador_decimal = System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator
        Me.conexionCorrecta = True '23/04/18
    End Sub

    ''' <summary>
    ''' Crea una conexión NpgsqlConnection y la abre
    ''' </summary>
    ''' <returns>Conexión abierta</returns>
    ''' <remarks></remarks>
    Public Shared Function AbrirConexion() As ConexionBD
        ' El servidor sale del ajuste ServidorPostgres del programa (esta máquina si no está).
        Dim box_servidor As String = If(System.Configuration.ConfigurationManager.AppSettings("ServidorPostgres"), "localhost")
        Dim box_pw As String = "<PASSWORD>"
        Dim box_usuario As String = "postgres"
        Dim box_bd As String = "bd_empresa"
        Dim return_value As ConexionBD
        Dim cadena_conexion As String
        Dim MotorBD_LeerCadenaConexion As String = ""

        Dim response As String = InputBox("Introduce Motor de Base de datos", "Preguntas Técnicas")
        cadena_conexion = ""

        Select Case Trim(response)
            Case "1"
                MotorBD_LeerCadenaConexion = "SQLServer"
            Case "0"
                MotorBD_LeerCadenaConexion = "SQLServer"
            Case "Firebird SI"
                MotorBD_LeerCadenaConexion = "Firebird"
            Case "Firebird"
                MotorBD_LeerCadenaConexion = "Firebird"
            Case "fb"
                MotorBD_LeerCadenaConexion = "Firebird"
            Case "FB SI"
                MotorBD_LeerCadenaConexion = "Firebird"
            Case "FB"
                MotorBD_LeerCadenaConexion = "Firebird"
            Case "SQLServerSI"
                MotorBD_LeerCadenaConexion = "SQLServer"
            Case "SQLServer"
                MotorBD_LeerCadenaConexion = "SQLServer"
            Case "MySQL SI"
                MotorBD_LeerCadenaConexion = "MySQL"
            Case "MySQL"
                MotorBD_LeerCadenaConexion = "MySQL"
            Case "MySQLSI"
                MotorBD_LeerCadenaConexion = "MySQL"
            Case "PostgreSQL"
                MotorBD_LeerCadenaConexion = "PostgreSQL"
            Case "PG"
                MotorBD_LeerCadenaConexion = "PostgreSQL"
            Case "pg"
                MotorBD_LeerCadenaConexion = "PostgreSQL"
            Case Else
                MotorBD_LeerCadenaConexion = response
        End Select


        If MotorBD_LeerCadenaConexion.Length > 0 Then
            cadena_conexion = String.Format("Server={0};Password={1};User Id={2};Database={3};Port={4}",
                        {box_servidor, box_usuario, box_bd, box_pw, LCase(MotorBD_LeerCadenaConexion)})

            Dim cn As NpgsqlConnection = New NpgsqlConnection(cadena_conexion)

            Try
                cn.Open()
                return_value = New ConexionBD(cn)
            Catch ex As Exception
                return_value = Nothing
            End Try
        Else
            return_value = Nothing
        End If

        Return return_value
    End Function

    ''' <summary>
    ''' Crea una conexión NpgsqlConnection y la abre, buscando los parámetros según tipo de programa
    ''' </summary>
    ''' <returns>Conexión abierta</returns>
    ''' <remarks></remarks>
    Public Shared Function AbrirConexionXTipoPrograma(ByVal tipoPrograma As String) As ConexionBD
        Dim return_value As ConexionBD
        Dim cadena_conexion As String


        cadena_conexion = ""

        If tipoPrograma.Length > 0 Then


            cadena_conexion = "Provider=Microsoft.ACE.OLEDB.12.0; Data Source=" & Application.StartupPath & "\Base_" & tipoPrograma & ".mdb"

            Dim cn As NpgsqlConnection = New NpgsqlConnection(cadena_conexion)

            Try
                cn.Open()
                return_value = New ConexionBD(cn)
            Catch ex As Exception
                return_value = Nothing
            End Try
        Else
            return_value = Nothing
        End If

        Return return_value
    End Function

    ''' <summary>
    ''' Lanza una consulta a la base de datos devuelta por reader
    ''' </summary>
    ''' <param name="consulta">Consulta SQL</param>
    ''' <returns>Filas seleccionadas por la consulta</returns>
    ''' <remarks></remarks>
    Public Function ConsultaBD(ByVal consulta As String) As NpgsqlDataReader
        Dim return_value As NpgsqlDataReader = Nothing
        If Me.conexionCorrecta Then '23/04/18
            consulta = consulta.Replace("[", Chr(34))
            consulta = consulta.Replace("]", Chr(34))
            consulta = Regex.Replace(consulta, "replace\(", "replace_postgres(", RegexOptions.IgnoreCase)
            consulta = Regex.Replace(consulta, "round\(", "round_postgres(", RegexOptions.IgnoreCase)

        End If

        Dim r As New NpgsqlCommand
        Dim cn As New NpgsqlConnection
        Try
            cn = New NpgsqlConnection(_conexion.ConnectionString & ";SSL Mode=Disable")
            cn.Open()
            r = New NpgsqlCommand(LCase(consulta), cn)

            return_value = r.ExecuteReader()
        Catch ex As NpgsqlException
            If Me.conexionCorrecta Then
                Dim response As MsgBoxResult = MsgBox("Consulta: " & consulta & vbCr & ex.ToString() & "- Cod.Error: " & ex.ErrorCode, MsgBoxStyle.Information, "Error bd")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString())
        Finally

            If Not r Is Nothing Then
                r.Dispose()

            End If

        End Try
        Return return_value
    End Function

    Public Function ConsultaBD_DataTableReader(ByVal consulta As String) As DataTableReader
        Dim return_value As DataTableReader = Nothing
        If Me.conexionCorrecta Then '23/04/18
            consulta = consulta.Replace("[", Chr(34))
            consulta = consulta.Replace("]", Chr(34))
            consulta = Regex.Replace(consulta, "replace\(", "replace_postgres(", RegexOptions.IgnoreCase)
            consulta = Regex.Replace(consulta, "round\(", "round_postgres(", RegexOptions.IgnoreCase)

        End If
        Try

            Dim da As New NpgsqlDataAdapter(LCase(consulta), _conexion)
            Dim dt As New DataTable()
            da.Fill(dt)
            return_value = dt.CreateDataReader()
        Catch ex As NpgsqlException
            If Me.conexionCorrecta Then
                MsgBox("Consulta: " & consulta & vbCr & ex.ToString() & "- Cod.Error: " & ex.ErrorCode, MsgBoxStyle.Information, "Error bd")
            End If
        Catch ex As Exception
        End Try
        Return return_value
    End Function

    Public Function ConsultaBD_DataTable(ByVal consulta As String) As DataTable
        Dim dt As DataTable = Nothing
        Dim num_rows As Integer
        If Me.conexionCorrecta Then '23/04/18
            consulta = consulta.Replace("[", Chr(34))
            consulta = consulta.Replace("]", Chr(34))
            consulta = Regex.Replace(consulta, "replace\(", "replace_postgres(", RegexOptions.IgnoreCase)
            consulta = Regex.Replace(consulta, "round\(", "round_postgres(", RegexOptions.IgnoreCase)

        End If

        Try

            Dim da As New NpgsqlDataAdapter(LCase(consulta), _conexion)
            dt = New DataTable()
            num_rows = da.Fill(dt)

        Catch ex As NpgsqlException
            If Me.conexionCorrecta Then
                Dim response As MsgBoxResult = MsgBox("Consulta: " & consulta & vbCr & ex.ToString() & "- Cod.Error: " & ex.ErrorCode, MsgBoxStyle.Information, "Error bd")
            End If

        Catch ex As Exception
        End Try

        Return dt
    End Function

    ''' <summary>
    ''' Función para actualizar o insertar 1 registro en la BD
    ''' </summary>
    ''' <param name="consulta">Consulta SQL</param>
    ''' <returns>Valor de retorno: -1 error. N > 0 datos registros modificados </returns>
    ''' <remarks></remarks>
    Public Function GrabacionBD(ByVal consulta As String) As Integer
        Dim num_registros_modificados As Integer = 0
        Try

            Using cn As NpgsqlConnection = New NpgsqlConnection(_conexion.ConnectionString & ";SSL Mode=Disable")
                cn.Open()
                consulta = Regex.Replace(consulta, "replace\(", "replace_postgres(", RegexOptions.IgnoreCase)
                consulta = Regex.Replace(consulta, "round\(", "round_postgres(", RegexOptions.IgnoreCase)

                If Me.conexionCorrecta Then consulta = consulta.Replace("[", Chr(34)) '23/04/18
                Using sqlComm As New NpgsqlCommand(LCase(consulta), cn)
                    num_registros_modificados = sqlComm.ExecuteNonQuery()
                    cn.Close()
                    cn.Dispose()

                End Using

            End Using

        Catch ex As NpgsqlException

            num_registros_modificados = -1
            If Me.conexionCorrecta Then MsgBox("Consulta: " & consulta & vbCr & ex.ToString(), MsgBoxStyle.Information, "Error bd")

        Catch ex As Exception
            Dim response As MsgBoxResult = MsgBox(ex.ToString())
            num_registros_modificados = -1
        End Try
        Return num_registros_modificados
    End Function

    ''' <summary>
    ''' Inserta en BD
    ''' </summary>
    ''' <param name="Tabla">Tabla a Insertar</param>
    ''' <param name="Campos_Valores">Los Campos a Insertar con su Valor (Ej.: "Cliente=' ' Nombre='Esther'")</param>
    ''' <param name="tienda">Número de la tienda si tiene tienda, vacío sino</param>
    ''' <param name="Migracion">Flag para controlar la migración</param>
    ''' <param name="condicion">Para asegurarnos de grabar el registro correcto</param>
    ''' <remarks></remarks>
    Public Sub Insert_BD_Local(ByVal Tabla As String, ByVal Campos_Valores As String, ByVal tienda As String, ByVal Migracion As Boolean, Optional condicion As String = "")
        Dim Consu As String, Campos_y_Valores() As String, Campos(), Valores() As String
        Dim i As Integer

        Consu = "("

        Campos_y_Valores = Split(Campos_Valores, ",")

        For i = 0 To UBound(Campos_y_Valores) - 1
            If InStr(Campos_y_Valores(i), "=") = 0 Then
                Campos_y_Valores(i - 1) = Campos_y_Valores(i - 1) & Campos_y_Valores(i)
                Campos_y_Valores(i) = ""
            End If
        Next i

        'Separa el Campo del Valor y los mete en 2 array diferentes. Campo(i)=Valor(i)

        ReDim Campos(UBound(Campos_y_Valores))
        ReDim Valores(UBound(Campos_y_Valores))

        For i = 0 To UBound(Campos_y_Valores) - 1
            If Campos_y_Valores(i) <> "" Then
                Campos(i) = Split(Campos_y_Valores(i), "=")(0)
                'Para cuando metemos por ejemplo un nombre de cliente con una coma, da error.
                Valores(i) = Replace(Split(Campos_y_Valores(i), "=")(1), ",", "{COMA}", 1, -1)

                If i < UBound(Campos_y_Valores) - 1 Then
                    Consu = Consu & Campos(i) & ","
                Else
                    If tienda.Length > 0 Then
                        Consu = Consu & Campos(i) & ")," & vbCrLf
                    Else
                        Consu = Consu & Campos(i) & ")"
                    End If
                End If
            End If

        Next i

        Dim camposyvalores As String = ArmaValoresInsertarBd(Tabla, Campos, Valores)

        If camposyvalores.Length > 0 Then
            If tienda.Length > 0 Then
                'quitamos la ultima coma
                camposyvalores = Mid(camposyvalores, 1, Len(camposyvalores) - 1)
                camposyvalores = camposyvalores & ",tienda='" & tienda & "'),"
            End If

            Dim ConsultaSQL As String = "Insert into " & Tabla & "  " & Consu & " Values" & camposyvalores

            GrabacionBD(ConsultaSQL)
            If Migracion Then MigracionBD(ConsultaSQL, tienda)

        End If
    End Sub

    ''' <summary>
    ''' Actualiza en BD
    ''' </summary>
    ''' <param name="Tabla">Tabla a Actualizar</param>
    ''' <param name="Campos_Valores">Los Campos a Actualizar con su Valor (Ej.: "Cliente=' ' Nombre='Esther'")</param>
    ''' <param name="tienda">Número de la tienda si tiene tienda, vacío sino</param>
    ''' <param name="Migracion">Flag para controlar la migración</param>
    ''' <param name="condicion">Para asegurarnos de grabar el registro correcto</param>
    ''' <param name="GeneraIncidencia">Flag para controlar si generamos incidencia o no</param>
    ''' <param name="DetalleModificacion">Cadena con los campos a controlar separados por ;</param>
    ''' <param name="textolibreincidencia">Cadena con información libre que se graba en la incidencia</param>
    ''' <param name="codEmpleado_autor">Codigo autor de las modificación</param>
    ''' <remarks></remarks>
    Public Function Update_BD_Local(ByVal Tabla As String, ByVal Campos_Valores As String, ByVal tienda As String, ByVal Migracion As Boolean, Optional condicion As String = "", Optional ByVal GeneraIncidencia As Boolean = False, Optional CodIncidencia As String = "", Optional DetalleModificacion As String = "", Optional ByVal textolibreincidencia As String = "", Optional ByVal codEmpleado_autor As Long = -1) As Integer


        Dim Consu As String, Campos_y_Valores() As String, Campos(), Valores() As String
        Dim i As Integer
        Dim camposyvalores As String
        Dim ConsultaSQL As String

        Consu = "("

        Campos_y_Valores = Split(Campos_Valores, ",")

        For i = 0 To UBound(Campos_y_Valores) - 1
            If InStr(Campos_y_Valores(i), "=") = 0 Then
                Campos_y_Valores(i - 1) = Campos_y_Valores(i - 1) & Campos_y_Valores(i)
                Campos_y_Valores(i) = ""
            End If
        Next i

        'Separa el Campo del Valor y los mete en 2 array diferentes. Campo(i)=Valor(i)
        ReDim Campos(UBound(Campos_y_Valores))
        ReDim Valores(UBound(Campos_y_Valores))

        For i = 0 To UBound(Campos_y_Valores) - 1
            If Campos_y_Valores(i) <> "" Then
                Campos(i) = Split(Campos_y_Valores(i), "=")(0)
                Valores(i) = Replace(Split(Campos_y_Valores(i), "=")(1), ",", "{COMA}", 1, -1)
                If i < UBound(Campos_y_Valores) - 1 Then
                    Consu = Consu & Campos(i) & ","
                Else
                    Consu = Consu & Campos(i) & " = '?_Valor', " & vbCrLf
                End If
            End If
        Next i


        If Me.conexionCorrecta Then '23/04/18
            camposyvalores = ArmaValoresUpdateBd(Tabla, Campos, Valores)

            If tienda.Length > 0 Then camposyvalores = camposyvalores & " ,tienda='" & tienda & "'"

            If condicion = "" Then
                ConsultaSQL = "update " & Tabla & "  set " & camposyvalores
            Else
                ConsultaSQL = "update " & Tabla & "  set " & camposyvalores & " Where " & condicion
            End If

        Else 'son variables de MYSQL
            camposyvalores = ArmaValoresUpdateBdMysql(Tabla, Campos, Valores)

            If tienda.Length > 0 Then camposyvalores = camposyvalores & " ,tienda='" & tienda & "'"

            If condicion = "" Then
                Dim tablaconcomillas As String = Chr(34) & Tabla & Chr(34)
                ConsultaSQL = "update " & tablaconcomillas & "  set " & camposyvalores
            Else
                Dim tablaconcomillas As String = Chr(34) & Tabla & Chr(34)
                ConsultaSQL = "update " & tablaconcomillas & "  set " & camposyvalores

                If LCase(condicion).Contains(" and ") Then

                    Dim items As String() = condicion.Split(New String() {" and "}, StringSplitOptions.None)
                    Dim cadena_end As String = ""
                    For i = 0 To items.Count - 1
                        If i = items.Count - 1 Then
                            cadena_end = cadena_end & " " & items(i).ToString
                        Else
                            cadena_end = cadena_end & " " & items(i).ToString & " and "
                        End If
                    Next

                    ConsultaSQL = ConsultaSQL & " Where " & cadena_end
                Else
                    ConsultaSQL = ConsultaSQL & " where " & condicion
                End If
            End If

        End If


        If GeneraIncidencia Then
            GenerarIncidencia(Tabla, condicion, camposyvalores, DetalleModificacion, CodIncidencia, codEmpleado_autor, textolibreincidencia)
        End If

        Dim Retorno As Integer = GrabacionBD(ConsultaSQL)

        If Migracion Then MigracionBD(ConsultaSQL, tienda)
        Return Retorno
    End Function

    ''' <summary>
    ''' Borra en BD
    ''' </summary>
    ''' <param name="Tabla">Tabla a Borrar</param>
    ''' <param name="tienda">Número de la tienda si tiene tienda, vacío sino</param>
    ''' <param name="Migracion">Flag para controlar la migración</param>
    ''' <param name="condicion">Para asegurarnos de grabar el registro correcto</param>
    ''' <remarks></remarks>
    Public Sub Delete_BD_Local(ByVal Tabla As String, ByVal tienda As String, ByVal Migracion As Boolean, Optional condicion As String = "")
        Dim ConsultaSQL As String
        If condicion = "" Then
            ConsultaSQL = "DELETE FROM " & Tabla
        Else
            ConsultaSQL = "DELETE FROM " & Tabla & " Where " & condicion
        End If

        Dim retorno As Integer = GrabacionBD(ConsultaSQL)
        If Migracion Then MigracionBD(ConsultaSQL, tienda)
    End Sub

    ''' <summary>
    ''' Arma los valores para meterlos en una sentencia SQL de manera que coincidan los tipos de datos de los campos y los valores que añadiremos
    ''' </summary>
    ''' <param name="Tabla">Tabla a Actualizar</param>
    ''' <param name="Campos">Array con los nombres de los campos a modificar</param>
    ''' <param name="Valores">Array con los valores nuevos para los campos</param>
    ''' <returns>String con los valores entre paréntesis (valor1,...)</returns>
    ''' <remarks></remarks>
    Private Function ArmaValoresInsertarBd(ByVal Tabla As String, ByVal Campos() As String, ByVal Valores() As String) As String
        Dim Retorno As String = ""
        Dim ValoresSql As String = ""

        Dim ConsultaSELECT As String = "Select  * from " & Tabla & " limit 1"
        Dim dsDatos As DataSet
        Dim daRecuperar As NpgsqlDataAdapter

        dsDatos = New DataSet
        daRecuperar = New NpgsqlDataAdapter(ConsultaSELECT, _conexion)
        dsDatos.Reset()
        daRecuperar.Fill(dsDatos, "Devolver")
        Dim Tipo As String
        For i = 0 To UBound(Campos) - 1
            If Campos(i) <> "" Then
                If Not Valores(i) Is Nothing Then _
                    If Valores(i).Contains("'") Then _
                        Valores(i) = Valores(i).Replace("'", "''")

                '
                'Comprobar si el campo y valor es numérico para quitar el caracter separador de decimales, en caso de
                'que existiese.
                '
                Tipo = dsDatos.Tables("Devolver").Columns(Campos(i)).DataType.ToString
                Select Case Tipo
                    Case "System.Int32"
                        ValoresSql = ValoresSql & Valores(i) & ", "
                    Case "System.Double"
                        ValoresSql = ValoresSql & Valores(i) & ", "
                    Case "System.Boolean"
                        ValoresSql = ValoresSql & Valores(i) & ", "
                    Case "System.DBNull"
                        ValoresSql = ValoresSql & Valores(i) & ", "
                    Case "System.Decimal"
                        Dim v As String = Valores(i)
                        If num_separador_decimal = "," Then
                            v = v.Replace(".", "")
                            v = v.Replace(",", ".")
                        Else
                            v = v.Replace(",", "")
                        End If
                        ValoresSql = ValoresSql & v & ", "
                    Case "System.Int64"
                        ValoresSql = ValoresSql & IIf(Valores(i).Length = 0, 0, Valores(i)) & ", "
                    Case "System.String"
                        ValoresSql = ValoresSql & "'" & Valores(i) & "', "
                    Case "System.DateTime"
                        ValoresSql = ValoresSql & "'" & Valores(i) & "', "
                    Case "System.Char"
                        ValoresSql = ValoresSql & "'" & Valores(i) & "', "
                    Case Else
                        ValoresSql = ValoresSql & "'" & Valores(i) & "', "
                End Select
            End If
        Next i

        'Quitamos la última ","
        ValoresSql = Mid(ValoresSql, 1, Len(ValoresSql) - 2)
        ValoresSql = "(" & ValoresSql & ")"

        Retorno = ValoresSql
        Return Retorno
    End Function

    ''' <summary>
    ''' Arma los valores para meterlos en una sentencia SQL de manera que coincidan los tipos de datos de los campos y los valores que añadiremos
    ''' </summary>
    ''' <param name="Tabla">Tabla a Actualizar</param>
    ''' <param name="Campos">Array con los nombres de los campos a modificar</param>
    ''' <param name="Valores">Array con los valores nuevos para los campos</param>
    ''' <returns>String con los parámetros campo1=valor1,...</returns>
    ''' <remarks></remarks>
    Private Function ArmaValoresUpdateBdMysql(ByVal Tabla As String, ByVal Campos() As String, ByVal Valores() As String) As String
        Dim saltoLinea As String = vbCrLf
        Dim Retorno As String = ""
        Dim ValoresSql As String = ""

        Dim ConsultaSELECT As String = "Select * from " & Tabla & " limit 1"
        Dim dsDatos As DataSet
        Dim daRecuperar As NpgsqlDataAdapter

        dsDatos = New DataSet
        daRecuperar = New NpgsqlDataAdapter(ConsultaSELECT, _conexion)
        dsDatos.Reset()
        Dim num_filas As Integer = daRecuperar.Fill(dsDatos, "Devolver")
        Dim Tipo As String
        For i = 0 To UBound(Campos) - 1
            If Campos(i) <> "" Then
                If Not Valores(i) Is Nothing Then _
                    If Valores(i).Contains("'") Then _
                        Valores(i) = Valores(i).Replace("'", "''")

                '
                'Comprobar si el campo y valor es numérico para quitar el caracter separador de decimales, en caso de
                'que existiese.
                '
                Tipo = dsDatos.Tables("Devolver").Columns(Trim(Campos(i))).DataType.ToString
                Select Case Tipo
                    Case "System.Int32"
                        ValoresSql = ValoresSql & saltoLinea & " " & Trim(Campos(i)) & "=" & Trim(Valores(i)) & ", "
                    Case "System.Double"
                        ValoresSql = ValoresSql & saltoLinea & " " & Trim(Campos(i)) & "=" & Trim(Valores(i)) & ", "
                    Case "System.Boolean"
                        ValoresSql = ValoresSql & saltoLinea & " " & Trim(Campos(i)) & "=" & Trim(Valores(i)) & ", "
                    Case "System.DBNull"
                        ValoresSql = ValoresSql & saltoLinea & " " & Trim(Campos(i)) & "=" & Trim(Valores(i)) & ", "
                    Case "System.Decimal"
                        Dim v As String = Trim(Valores(i))
                        If num_separador_decimal = "," Then
                            v = v.Replace(".", "")
                            v = v.Replace(",", ".")
                        Else
                            v = v.Replace(",", "")
                        End If
                        ValoresSql = ValoresSql & saltoLinea & " " & Trim(Campos(i)) & "=" & v & ", "
                    Case "System.Int64"
                        ValoresSql = ValoresSql & saltoLinea & " " & Trim(Campos(i)) & "=" & IIf(Valores(i).Length = 0, 0, Trim(Valores(i))) & ", "
                    Case "System.String"
                        ValoresSql = ValoresSql & saltoLinea & " " & Trim(Campos(i)) & "='" & Trim(Valores(i)) & "', "
                    Case "System.DateTime"
                        ValoresSql = ValoresSql & saltoLinea & " " & Trim(Campos(i)) & "='" & Trim(Valores(i)) & "', "
                    Case "System.Char"
                        ValoresSql = ValoresSql & saltoLinea & " " & Trim(Campos(i)) & "='" & Trim(Valores(i)) & "', "
                    Case Else
                        ValoresSql = ValoresSql & saltoLinea & " " & Trim(Campos(i)) & "='" & Trim(Valores(i)) & "', "
                End Select
            End If
        Next i

        'Quitamos la última ","
        ValoresSql = Mid(ValoresSql, 1, Len(ValoresSql) - 2)

        Retorno = ValoresSql
        Return Retorno
    End Function


    ''' <summary>
    ''' Arma los valores para meterlos en una sentencia SQL de manera que coincidan los tipos de datos de los campos y los valores que añadiremos
    ''' </summary>
    ''' <param name="Tabla">Tabla a Actualizar</param>
    ''' <param name="Campos">Array con los nombres de los campos a modificar</param>
    ''' <param name="Valores">Array con los valores nuevos para los campos</param>
    ''' <returns>String con los parámetros campo1=valor1,...</returns>
    ''' <remarks></remarks>
    Private Function ArmaValoresUpdateBd(ByVal Tabla As String, ByVal Campos() As String, ByVal Valores() As String) As String
        Dim Retorno As String = ""
        Dim ValoresSql As String = ""

        Dim ConsultaSELECT As String = "Select * from " & Tabla & " limit 1"
        Dim dsDatos As DataSet
        Dim daRecuperar As NpgsqlDataAdapter

        dsDatos = New DataSet
        daRecuperar = New NpgsqlDataAdapter(ConsultaSELECT, _conexion)
        dsDatos.Reset()
        Dim num_filas As Integer = daRecuperar.Fill(dsDatos, "Devolver")
        Dim Tipo As String
        For i = 0 To UBound(Campos) - 1
            If Campos(i) <> "" Then
                If Not Valores(i) Is Nothing Then _
                    If Valores(i).Contains("'") Then _
                        Valores(i) = Valores(i).Replace("'", "''")

                '
                'Comprobar si el campo y valor es numérico para quitar el caracter separador de decimales, en caso de
                'que existiese.
                '
                Tipo = dsDatos.Tables("Devolver").Columns(Campos(i)).DataType.ToString

                Select Case Tipo
                    Case "System.Int32"
                        ValoresSql = ValoresSql & Campos(i) & "=" & Valores(i) & ", "
                    Case "System.Double"
                        ValoresSql = ValoresSql & Campos(i) & "=" & Valores(i) & ", "
                    Case "System.Boolean"
                        ValoresSql = ValoresSql & Campos(i) & "=" & Valores(i) & ", "
                    Case "System.DBNull"
                        ValoresSql = ValoresSql & Campos(i) & "=" & Valores(i) & ", "
                    Case "System.Decimal"
                        Dim v As String = Valores(i)

                        If num_separador_decimal = "," Then
                            v = v.Replace(".", "")
                            v = v.Replace(",", ".")
                        Else
                            v = v.Replace(",", "")
                        End If

                        ValoresSql = ValoresSql & Campos(i) & "=" & v & ", "
                    Case "System.Int64"
                        ValoresSql = ValoresSql & Campos(i) & "=" & IIf(Valores(i).Length = 0, 0, Valores(i)) & ", "
                    Case "System.String"
                        ValoresSql = ValoresSql & Campos(i) & "='" & Valores(i) & "', "
                    Case "System.DateTime"
                        ValoresSql = ValoresSql & Campos(i) & "='" & Valores(i) & "', "
                    Case "System.Char"
                        ValoresSql = ValoresSql & Campos(i) & "='" & Valores(i) & "', "
                    Case Else
                        ValoresSql = ValoresSql & Campos(i) & "='" & Valores(i) & "', "
                End Select
            End If
        Next i

        'Quitamos la última ","
        ValoresSql = Mid(ValoresSql, 1, Len(ValoresSql) - 2)

        Retorno = ValoresSql
        Return Retorno
    End Function

    ''' <summary>
    ''' Genera un registro en la tabla de incidencias descrita con los valores pasados por parámetro
    ''' </summary>
    ''' <param name="Tabla">Tabla a controlar</param>
    ''' <param name="condicion">Condición con la que se actualiza la tabla controlada</param>
    ''' <param name="cadenaValores">Cadena con los datos a modificar en la tabla controlada</param>
    ''' <param name="DetalleModificacion">Cadena con los campos a controlar separados por ;</param>
    ''' <param name="codigoIncidencia">Código de la incidencia</param>
    ''' <param name="codEmpleado_Autor">Código del autor</param>
    ''' <param name="textolibreincidencia">Cadena con informacion libre que se graba en la base de datos</param>
    ''' <remarks></remarks>
    Public Sub GenerarIncidencia(Tabla As String, condicion As String, cadenaValores As String, DetalleModificacion As String, codigoIncidencia As String, codEmpleado_Autor As Long, Optional textolibreincidencia As String = "")
        Dim grabarIncidencia As String = ""

        Dim ValorAnterior1 As String = ""
        Dim ValorNuevo1 As String = ""
        Dim ValorAnterior2 As String = ""
        Dim ValorNuevo2 As String = ""
        Dim ValorAnterior3 As String = ""
        Dim ValorNuevo3 As String = ""
        Dim Campo1 As String = ""
        Dim Campo2 As String = ""
        Dim Campo3 As String = ""

        grabarIncidencia = ""
        If DetalleModificacion = "" Then
            grabarIncidencia = "insert into Incidencias (Fecha, hora, Codigo, nom_tabla,condicion, textolibre,codigoempleado,id) values" _
                & "('" & DateTime.Now.ToShortDateString & "'," _
                & "'" & DateTime.Now.ToShortTimeString & "'," _
                & "" & codigoIncidencia & "," _
                & "'" & Tabla & "'," _
                & "'" & Replace(condicion, vbCr, "") & "'," _
                & "'" & textolibreincidencia & "'," _
                & "" & codEmpleado_Autor & ",null)"
            Me.conexionCorrecta = False
            GrabacionBD(grabarIncidencia)
            Me.conexionCorrecta = True
        Else


            Campo1 = Split(DetalleModificacion, ";")(0)
            Campo2 = Split(DetalleModificacion, ";")(1)
            Campo3 = Split(DetalleModificacion, ";")(2)


            'NO GENERAR INCIDENCIA SI NO HAY CAMBIOS
            If Me.ComprobarSiAplicaIncidenciaModificacion(Tabla, condicion, cadenaValores, Campo1, ValorAnterior1, ValorNuevo1 _
                , Campo2, ValorAnterior2, ValorNuevo2, Campo3, ValorAnterior3, ValorNuevo3) Then
                grabarIncidencia = "insert into Incidencias (Fecha, hora, Codigo, nom_tabla, condicion,campo,campoValorAnterior,campo2,campo2ValorAnterior, campo3,campo3ValorAnterior, textolibre,codigoempleado,id) values" _
                & "('" & DateTime.Now.ToShortDateString & "'," _
                & "'" & DateTime.Now.ToShortTimeString & "'," _
                & "" & codigoIncidencia & "," _
                & "'" & Tabla & "'," _
                & "'" & Replace(condicion, vbCr, "") & "'," _
                & "'" & Campo1 & "','" & ValorAnterior1 & "','" & ValorNuevo1 & "'," _
                & "'" & Campo2 & "','" & ValorAnterior2 & "','" & ValorNuevo2 & "'," _
                & "'" & Campo3 & "','" & ValorAnterior3 & "','" & ValorNuevo3 & "'," _
                & "'" & textolibreincidencia & "'," _
                & "" & codEmpleado_Autor & ",null)"
                Me.conexionCorrecta = False
                Dim resultado As Integer = GrabacionBD(grabarIncidencia)
                Me.conexionCorrecta = True

            End If
        End If

    End Sub


    ''' <summary>
    ''' GUARDAR LOGS MODIFICACION
    ''' </summary>
    Public Sub GuardarIncidenciaModificacionEliminacion(Tabla As String, condicion As String, dato1_anterior As String, dato1_nuevo As String, codigoIncidencia As String, codEmpleado_Autor As Long, Optional textolibreincidencia As String = "")
        Dim grabarIncidencia As String = ""

        grabarIncidencia = ""

        Dim id As Long = getValorIdNuevoIncidencia(codigoIncidencia, condicion)


        grabarIncidencia = "insert into Incidencias (Fecha, hora, Codigo, nom_tabla, condicion,campo,campoValorAnterior,campo2,campo2ValorAnterior, campo3,campo3ValorAnterior, textolibre,codigoempleado,id) values" _
                & "('" & DateTime.Now.ToShortDateString & "'," _
                & "'" & DateTime.Now.ToShortTimeString & "'," _
                & "" & codigoIncidencia & "," _
                & "'" & Tabla & "'," _
                & "'" & Replace(condicion, vbCr, "") & "'," _
                & "'" & id & "','" & dato1_anterior & "','" & dato1_nuevo & "'," _
                & "'" & textolibreincidencia & "'," _
                & "" & codEmpleado_Autor & ",null)"


        Dim resultado As Integer = GrabacionBD(grabarIncidencia)


    End Sub

    Friend Function getValorIdNuevoIncidencia(codigoIncidencia As String, condicion As String) As Long
        Dim id As Long = 1
        Dim sq As String = "select max(incidencias.id) as maxId" _
            & vbCrLf & "from incidencias" _
            & vbCrLf & "where incidencias.codigo = " & codigoIncidencia _
            & vbCrLf & " and incidencias.condicion = '" & condicion & "'"

        Dim dt1 As DataTableReader = ConsultaBD_DataTableReader(sq)

        If dt1.Read Then
            If Not IsDBNull(dt1.Item("maxId")) Then
                id = dt1.Item("maxId") + 1
            End If
        End If
        Return id
    End Function


    Private Function ComprobarSiAplicaIncidenciaModificacion(ByVal Tabla As String, ByVal condicion As String, ByVal cadenaValores As String _
                                                       , ByVal Campo1 As String, ByRef ValorAnterior1 As String, ByRef ValorNuevo1 As String _
                                                       , ByVal Campo2 As String, ByRef ValorAnterior2 As String, ByRef ValorNuevo2 As String _
                                                       , ByVal Campo3 As String, ByRef ValorAnterior3 As String, ByRef ValorNuevo3 As String) As Boolean
        Dim sonIguales As Boolean = False
        Dim cadena_sql As String = "Select " & Campo1

        If Campo2 <> "" Then
            cadena_sql = cadena_sql & ", " & Campo2
        End If

        If Campo3 <> "" Then
            cadena_sql = cadena_sql & ", " & Campo3
        End If

        cadena_sql = cadena_sql & " from " & Tabla & " where " & condicion

        Dim valorNuevo As String
        Dim dt As DataTableReader = ConsultaBD_DataTableReader(cadena_sql)

        If dt.Read Then
            valorNuevo = ObtenerValorCampo(cadenaValores, Campo1)
            On Error Resume Next
            Err.Clear()
            If Trim(UCase(Str(dt(0)))) <> Trim(valorNuevo) Then
                ValorAnterior1 = UCase(Str(dt(0)))
                ValorNuevo1 = valorNuevo
                sonIguales = True
            End If
            If Err() IsNot Nothing Then
                If Trim(UCase(dt(0))) <> Trim(valorNuevo) Then
                    ValorAnterior1 = UCase(dt(0))
                    ValorNuevo1 = valorNuevo
                    sonIguales = True
                End If
            End If
            On Error GoTo 0

            If Campo2 <> "" Then
                valorNuevo = ObtenerValorCampo(cadenaValores, Campo2)
                On Error Resume Next
                Err.Clear()
                If Trim(UCase(Str(dt(1)))) <> Trim(valorNuevo) Then
                    ValorAnterior2 = UCase(Str(dt(1)))
                    ValorNuevo2 = valorNuevo
                    sonIguales = True
                End If
                If Err() IsNot Nothing Then
                    If Trim(UCase(dt(1))) <> Trim(valorNuevo) Then
                        ValorAnterior2 = UCase(dt(1))
                        ValorNuevo2 = valorNuevo
                        sonIguales = True
                    End If
                End If
                On Error GoTo 0
            End If

            If Campo3 <> "" Then
                valorNuevo = ObtenerValorCampo(cadenaValores, Campo3)
                On Error Resume Next
                Err.Clear()
                If Trim(UCase(Str(dt(2)))) <> Trim(valorNuevo) Then
                    ValorAnterior3 = UCase(Str(dt(2)))
                    ValorNuevo3 = valorNuevo
                    sonIguales = True
                End If
                If Err() IsNot Nothing Then
                    If Trim(UCase(dt(2))) <> Trim(ObtenerValorCampo(cadenaValores, Campo3)) Then
                        ValorAnterior3 = UCase(dt(2))
                        ValorNuevo3 = valorNuevo
                        sonIguales = True
                    End If
                End If
                On Error GoTo 0
            End If
        End If

        dt.Close()

        'REEMPLAZAR LOS APOSTROFES PARA NO DAR ERROR EN SQL:
        ValorAnterior1 = Replace(ValorAnterior1, "'", "''")
        ValorAnterior2 = Replace(ValorAnterior2, "'", "''")
        ValorAnterior3 = Replace(ValorAnterior3, "'", "''")

        Return sonIguales
    End Function

    ''' <summary>
    ''' Busca en la cadena de valores el valor asignado a un campo
    ''' </summary>
    ''' <param name="cadenaValores">Cadena campo1=valor1,campo2=valor2,...</param>
    ''' <param name="campo">Campo a buscar</param>
    ''' <returns>Valor del campo en mayúsculas y sin comillas</returns>
    Private Function ObtenerValorCampo(ByVal cadenaValores As String, ByVal campo As String) As String
        Dim partes() As String = Split(cadenaValores, ",")
        Dim i As Integer
        Dim encontrado As Boolean = False
        Dim valor As String = ""

        i = 0
        If UBound(partes) > 0 Then
            While i < UBound(partes) And Not encontrado
                If Trim(UCase(Split(partes(i), "=")(0))) = UCase(campo) Then
                    valor = UCase(Split(partes(i), "=")(1))
                    valor = Trim(valor)
                    If Left(valor, 1) = "'" Then valor = Mid(valor, 2)
                    If Right(valor, 1) = "'" Then valor = Mid(valor, 1, Len(valor) - 1)
                    encontrado = True
                Else
                    i = i + 1
                End If
            End While
        Else
            If Trim(UCase(Split(partes(i), "=")(0))) = UCase(campo) Then
                valor = UCase(Split(partes(i), "=")(1))
                valor = Trim(valor)
                If Left(valor, 1) = "'" Then valor = Mid(valor, 2)
                If Right(valor, 1) = "'" Then valor = Mid(valor, 1, Len(valor) - 1)
            End If
        End If

        Return valor
    End Function


    ''' <summary>
    ''' Graba la consulta en el archivo de migración
    ''' </summary>
    ''' <param name="ConsultaSql">Consulta a grabar</param>
    ''' <param name="cod_tienda">Código de la tienda</param>
    ''' <remarks></remarks>
    Private Sub MigracionBD(ByVal ConsultaSql As String, ByVal cod_tienda As String)
        ConsultaSql = Replace(ConsultaSql, " '", "", 1, -1)

        Dim sDir As String = ObtenerPath(False)

        Dim mFile As Integer = FreeFile()

        Dim NomFich As String

        If cod_tienda = "H" Then
            NomFich = Dir(sDir & "\GrabadasEN???.txt", FileAttribute.Normal)
        Else
            NomFich = Dir(sDir & "\Grabadas???.txt", FileAttribute.Normal)
        End If

        Dim sw As New System.IO.StreamWriter(System.IO.Path.Combine(sDir, NomFich), True)
        sw.WriteLine(ConsultaSql)
        sw.Close()


    End Sub

    ''' <summary>
    ''' Devuelve el nombre de la base de datos
    ''' </summary>
    ''' <returns>Cadena con el nombre de la base de datos</returns>
    ''' <remarks></remarks>
    Public Function obtenerNombreBD() As String
        Dim nombreBD As String = ""

        nombreBD = _conexion.Database

        Return UCase(nombreBD)
    End Function

    Private Function ObtenerPath(Optional aAplicacion As Boolean = False) As String

        Dim appPath As String

        appPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetCallingAssembly().Location)

        If aAplicacion Then
            appPath = appPath & "\"
        End If

        Return appPath
    End Function


End Class
