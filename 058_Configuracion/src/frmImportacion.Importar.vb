' Copies rows from the first table of an external database, opened through the ACE OLE DB provider
' at DatabasePath, into the destination database reached through the already open _dbConnection.
' The product, client and service routines share one sequence. They check how many rows the
' destination already holds, ask the user to empty it, append to it or cancel, load the whole
' source table into a DataTable, and insert one parameterized row per source row under a running
' numeric key. Source columns are looked up by names stored in the Tag of the mapping buttons.
' Product and service imports finish by seeding the tc table (products also tr and cFmProd), and
' every routine toggles the progress frame, the import button and the finished label.
Imports System.Data.OleDb
Partial Public Class frmImportacion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Imports source rows as products into prod, assigning codigo, idFamilia and idProducto from
    ''' three counters that advance together, one step per inserted row.
    ''' </summary>
    Private Sub ImportProducts()
        ' All three counters start at 1 for an empty destination, or after the user chose to wipe
        ' it, and are moved past existing rows only when the user chose to append.
        Dim registro As Long = 1
        Dim idFamilia As Long = 1
        Dim codigoInicial As Long = 1
        Dim cadenaSelect As String
        Dim comOleDb As OleDbCommand
        ' comprobamos que la bd destino no esta vacia
        Dim registrosDestino As Long = LoadCountFourth()
        Dim cadenaConexionSqLite As String
        Dim conSqLite As OleDbConnection
        If registrosDestino > 0 Then
            ' no esta vacia la bd de destino, mostramos ventana
            Dim avisoventana As frmAvisoInfoDestino = New frmAvisoInfoDestino(DestinationTable, registrosDestino)
            Dim resultado As Windows.Forms.DialogResult
            resultado = avisoventana.ShowDialog()
            ' Disposed right after ShowDialog returns, because only the returned DialogResult is
            ' needed from here on.
            avisoventana.Dispose()
            If resultado = Windows.Forms.DialogResult.Yes Then
                ' si marca yes ejecutamos un borrar todos los registros
                comOleDb = New OleDbCommand("delete * from " & DestinationTable, _dbConnection)
                Dim registros As Integer = comOleDb.ExecuteNonQuery
                comOleDb.Dispose()
            ElseIf resultado = Windows.Forms.DialogResult.No Then
                ' si marca No empezamos a copiar altas a partir del ultimo registro
                codigoInicial = LoadCountFirst() + 1
                idFamilia = LoadCountSecond() + 1
                registro = LoadCountThird() + 1
            Else
                ' Leaving here returns before the source connection is created, so nothing needs
                ' disposing.
                Exit Sub
            End If
        End If
        ' abrimos la bd de origen
        cadenaConexionSqLite = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source= " & DatabasePath & ";Persist Security Info=False"
        conSqLite = New OleDbConnection(cadenaConexionSqLite)
        Dim comSqLite As OleDbCommand
        Dim nombre As String
        Dim precio As Double
        Dim impuesto As Double
        Dim coste As Double
        Dim stock As Double
        Dim cBarras As String
        Dim beneficio As Double
        Dim rsLibro As OleDbDataReader
        Try
            conSqLite.Open()
            ' The import steps run only once the connection reports Open; otherwise the routine
            ' ends without any visible change.
            If conSqLite.State = ConnectionState.Open Then
                ' The progress frame replaces the import button while the import runs; the catch
                ' block below restores the button.
                frProgreso.Visible = True
                cmdImportar.Visible = False
                ' cargamos los datos que tenemos que recuperar
                Dim lblNombre As String = cmdProd_Nombre.Tag
                Dim lblPrecio As String = cmdProd_Precio.Tag
                Dim lblImpuesto As String = cmdProd_Impuesto.Tag
                Dim lblCoste As String = cmdProd_Coste.Tag
                Dim lblStock As String = cmdProd_Stock.Tag
                Dim lblCBarras As String = cmdProd_CBarras.Tag
                ' obtenemos la tabla de origen
                Dim tablaOrigen As String = GetFirstTableName(DatabasePath)
                ' montamos el select para recuperar
                cadenaSelect = "SELECT * FROM [" & tablaOrigen & "]"
                ' creamos el comando para ejecutar la sentencia
                comSqLite = New OleDbCommand(cadenaSelect, conSqLite)
                ' este datatable para leer la tabla de origen
                Dim dtLibro As DataTable = New DataTable
                Dim daLibrop As OleDbDataAdapter = New OleDbDataAdapter(comSqLite)
                ' The whole source table is read into memory before the first insert, so the
                ' source is not read again during the loop.
                daLibrop.Fill(dtLibro)
                For Each row As DataRow In dtLibro.Rows
                    ' Text fields pass a width and False, while numeric fields pass 0 and True;
                    ' ReadColumnValue receives the row, the Tag column name and these two values.
                    nombre = ReadColumnValue(row, lblNombre, 100, False)
                    precio = ReadColumnValue(row, lblPrecio, 0, True)
                    impuesto = ReadColumnValue(row, lblImpuesto, 0, True)
                    coste = ReadColumnValue(row, lblCoste, 0, True)
                    stock = ReadColumnValue(row, lblStock, 0, True)
                    cBarras = ReadColumnValue(row, lblCBarras, 20, False)
                    beneficio = precio - coste
                    ' The key values are concatenated as numbers, while the user data goes through
                    ' the six positional markers.
                    cadenaSelect = "INSERT INTO [prod]([codigo],[nombre],[codigoBarras],[coste],[precio],[stock],[impuesto],bImpuesto,bStock,[idFamilia],[idProducto])" &
                                   " VALUES(" & codigoInicial & ", ?, ?, ?, ?, ?, ?,1,1," & idFamilia & ", " & registro & ")"
                    comOleDb = New OleDbCommand(cadenaSelect, _dbConnection)
                    ' OleDb binds ? markers by position and ignores the parameter names, so these
                    ' calls must follow the column order nombre, codigoBarras, coste, precio,
                    ' stock, impuesto.
                    comOleDb.Parameters.AddWithValue("@nombre", nombre)
                    comOleDb.Parameters.AddWithValue("@codigoBarras", cBarras)
                    comOleDb.Parameters.AddWithValue("@coste", coste)
                    comOleDb.Parameters.AddWithValue("@precio", precio)
                    comOleDb.Parameters.AddWithValue("@stock", stock)
                    comOleDb.Parameters.AddWithValue("@impuesto", impuesto)
                    Dim registros As Integer = comOleDb.ExecuteNonQuery
                    comOleDb.Dispose()
                    ' The three counters advance in step, so each inserted row gets idProducto,
                    ' idFamilia and codigo values that are one higher than the previous row.
                    registro += 1
                    idFamilia += 1
                    codigoInicial += 1
                    ' The bar moves one step each time codigo reaches a multiple of 10 and wraps
                    ' to 0 at Maximum. Starting at 1, the first step comes after nine rows;
                    ' starting at 38, it comes after two rows.
                    If codigoInicial Mod 10 = 0 Then
                        If progreso.Value = progreso.Maximum Then
                            progreso.Value = 0
                        Else
                            progreso.Value += 1
                        End If

                    End If
                Next
                dtLibro.Dispose()
                daLibrop.Dispose()
                comSqLite.Dispose()
                ' creamos las entradas de cFmProd para cada familia
                cadenaSelect = "select * from familia"
                comOleDb = New OleDbCommand(cadenaSelect, _dbConnection)
                rsLibro = comOleDb.ExecuteReader()
                ' The reader stays open on _dbConnection while each insert runs on the same
                ' connection, and it is closed only after the last familia row.
                While rsLibro.Read()
                    Dim stringRegistroCF As String = "insert into cFmProd values(" & rsLibro("idFamilia") & ")"
                    Dim comando As OleDbCommand = New OleDbCommand(stringRegistroCF, _dbConnection)
                    Dim registros As Integer = comando.ExecuteNonQuery
                    comando.Dispose()
                End While
                rsLibro.Close()
                comOleDb.Dispose()
                ' Both helpers add a single zero row to tc and tr when those tables are empty, so
                ' they hold at least one row once the product import finishes.
                Me.RemoveZeroCounterRow()
                Me.RemoveZeroCounterRowAlt()
                frProgreso.Visible = False
                lblImportacionFinalizada.Visible = True
            End If
        Catch ex As Exception
            frProgreso.Visible = False
            cmdImportar.Visible = True
            Dim result As MsgBoxResult = MsgBox("Se ha producido un error durante la importacion de los datos.", MsgBoxStyle.Information)
        Finally
            ' The source connection is released on every path through the Try, including after the
            ' error message.
            conSqLite.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Imports source rows into clientes, using registro as idCliente; only the nombre, apellidos,
    ''' nif, tlf1, tlf2, direccion, poblacion, provincia and cp columns are written.
    ''' </summary>
    Private Sub ImportClients()
        Dim registro As Long = 1
        Dim cadenaSelect As String
        Dim comOleDb As OleDbCommand
        ' comprobamos que la bd destino no esta vacia
        Dim registrosDestino As Long = LoadCountFourth()
        Dim cadenaConexionSqLite As String
        Dim conSqLite As OleDbConnection
        If registrosDestino > 0 Then
            ' no esta vacia la bd de destino, mostramos ventana
            Dim avisoventana As frmAvisoInfoDestino = New frmAvisoInfoDestino(DestinationTable, registrosDestino)
            Dim resultado As Windows.Forms.DialogResult
            resultado = avisoventana.ShowDialog()
            avisoventana.Dispose()
            If resultado = Windows.Forms.DialogResult.Yes Then
                ' si marca yes ejecutamos un borrar todos los registros
                comOleDb = New OleDbCommand("delete * from " & DestinationTable, _dbConnection)
                comOleDb.ExecuteNonQuery()
                comOleDb.Dispose()
            ElseIf resultado = Windows.Forms.DialogResult.No Then
                ' si marca No empezamos a copiar altas a partir del ultimo registro
                registro = LoadCountFirst() + 1
            Else
                Exit Sub
            End If
        End If
        ' abrimos la bd de origen
        cadenaConexionSqLite = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source= " & DatabasePath & ";Persist Security Info=False"
        conSqLite = New OleDbConnection(cadenaConexionSqLite)
        Dim comSqLite As OleDbCommand
        Try
            conSqLite.Open()
            If conSqLite.State = ConnectionState.Open Then
                frProgreso.Visible = True
                cmdImportar.Visible = False
                ' cargamos los datos que tenemos que recuperar
                Dim lblNombre As String = cmd_Cliente_Nombre.Tag
                Dim lblApellidos As String = cmd_Cliente_Apellidos.Tag
                Dim lblTlf As String = cmd_Cliente_Telefono.Tag
                Dim lblEmail As String = cmd_Cliente_Email.Tag
                Dim lblDir As String = cmd_Cliente_Direccion.Tag
                Dim lblPob As String = cmd_Cliente_Poblacion.Tag
                Dim lblPro As String = cmd_Cliente_Provincia.Tag
                Dim lblMovil As String = cmd_Cliente_Movil.Tag
                Dim lblCif As String = cmd_Cliente_Cif.Tag
                Dim lblCP As String = cmd_Cliente_CP.Tag
                ' obtenemos la tabla de origen
                Dim tablaOrigen As String = GetFirstTableName(DatabasePath)
                ' montamos el select para recuperar
                cadenaSelect = "SELECT * FROM [" & tablaOrigen & "]"
                ' creamos el comando para ejecutar la sentencia
                comSqLite = New OleDbCommand(cadenaSelect, conSqLite)
                ' este datatable para leer la tabla de origen
                Dim dtLibro As DataTable = New DataTable
                Dim daLibrop As OleDbDataAdapter = New OleDbDataAdapter(comSqLite)
                daLibrop.Fill(dtLibro)
                ' Every client field is read as text, and the width passed for each field differs;
                ' for example, telefono uses 20 and cp uses 10.
                For Each row As DataRow In dtLibro.Rows
                    Dim nombre As String = ReadColumnValue(row, lblNombre, 255, False)
                    Dim apellidos As String = ReadColumnValue(row, lblApellidos, 255, False)
                    Dim telefono As String = ReadColumnValue(row, lblTlf, 20, False)
                    Dim email As String = ReadColumnValue(row, lblEmail, 255, False)
                    Dim direccion As String = ReadColumnValue(row, lblDir, 100, False)
                    Dim poblacion As String = ReadColumnValue(row, lblPob, 50, False)
                    Dim provincia As String = ReadColumnValue(row, lblPro, 50, False)
                    Dim movil As String = ReadColumnValue(row, lblMovil, 20, False)
                    Dim cif As String = ReadColumnValue(row, lblCif, 20, False)
                    Dim cp As String = ReadColumnValue(row, lblCP, 10, False)
                    ' Nine markers follow the literal idCliente, one for each remaining column in
                    ' the list.
                    cadenaSelect = "INSERT INTO [clientes]([idCliente],[nombre],[apellidos],[nif],[tlf1],[tlf2],[direccion],[poblacion],[provincia],[cp])" &
                                   " VALUES(" & registro & ", ?, ?, ?, ?, ?, ?, ?, ?, ?)"
                    comOleDb = New OleDbCommand(cadenaSelect, _dbConnection)
                    ' Bound by position: the landline goes to tlf1, the mobile to tlf2 and cif to
                    ' nif.
                    comOleDb.Parameters.AddWithValue("@nombre", nombre)
                    comOleDb.Parameters.AddWithValue("@apellidos", apellidos)
                    comOleDb.Parameters.AddWithValue("@nif", cif)
                    comOleDb.Parameters.AddWithValue("@tlf1", telefono)
                    comOleDb.Parameters.AddWithValue("@tlf2", movil)
                    comOleDb.Parameters.AddWithValue("@direccion", direccion)
                    comOleDb.Parameters.AddWithValue("@poblacion", poblacion)
                    comOleDb.Parameters.AddWithValue("@provincia", provincia)
                    comOleDb.Parameters.AddWithValue("@cp", cp)
                    comOleDb.ExecuteNonQuery()
                    comOleDb.Dispose()
                    registro += 1
                    ' The bar checks registro after it is incremented, so it moves each time the
                    ' next id would be a multiple of 10.
                    If registro Mod 10 = 0 Then
                        If progreso.Value = progreso.Maximum Then
                            progreso.Value = 0
                        Else
                            progreso.Value += 1
                        End If
                    End If
                Next
                dtLibro.Dispose()
                daLibrop.Dispose()
                comSqLite.Dispose()
                frProgreso.Visible = False
                lblImportacionFinalizada.Visible = True
            End If
        Catch ex As Exception
            frProgreso.Visible = False
            cmdImportar.Visible = True
            Dim result As MsgBoxResult = MsgBox("Se ha producido un error durante la importacion de los datos.", MsgBoxStyle.Information)
        Finally
            conSqLite.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Imports source rows as services into prod, using the same running value for both idProducto
    ''' and codigo and writing a fixed coste of 30.
    ''' </summary>
    Private Sub ImportServices()
        Dim registro As Long = 1
        Dim cadenaSelect As String
        Dim comOleDb As OleDbCommand
        ' comprobamos que la bd destino no esta vacia
        Dim registrosDestino As Long = LoadCountFourth()
        Dim cadenaConexionSqLite As String
        Dim conSqLite As OleDbConnection
        If registrosDestino > 0 Then
            ' no esta vacia la bd de destino, mostramos ventana
            Dim avisoventana As frmAvisoInfoDestino = New frmAvisoInfoDestino(DestinationTable, registrosDestino)
            Dim resultado As Windows.Forms.DialogResult
            resultado = avisoventana.ShowDialog()
            avisoventana.Dispose()
            If resultado = Windows.Forms.DialogResult.Yes Then
                ' si marca yes ejecutamos un borrar todos los registros
                comOleDb = New OleDbCommand("delete * from " & DestinationTable, _dbConnection)
                Dim registros As Integer = comOleDb.ExecuteNonQuery
                comOleDb.Dispose()
            ElseIf resultado = Windows.Forms.DialogResult.No Then
                ' si marca No empezamos a copiar altas a partir del ultimo registro
                registro = LoadCountFirst() + 1
            Else
                Exit Sub
            End If
        End If
        ' abrimos la bd de origen
        cadenaConexionSqLite = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source= " & DatabasePath & ";Persist Security Info=False"
        conSqLite = New OleDbConnection(cadenaConexionSqLite)
        Dim comSqLite As OleDbCommand
        Try
            conSqLite.Open()
            If conSqLite.State = ConnectionState.Open Then
                frProgreso.Visible = True
                cmdImportar.Visible = False
                ' cargamos los datos que tenemos que recuperar
                Dim lblNombre As String = cmdServ_Descripcion.Tag
                Dim lblPrecio As String = cmdServ_Precio.Tag
                Dim lblImpuesto As String = cmdServ_Impuesto.Tag
                ' obtenemos la tabla de origen
                Dim tablaOrigen As String = GetFirstTableName(DatabasePath)
                ' montamos el select para recuperar
                cadenaSelect = "SELECT * FROM [" & tablaOrigen & "]"
                ' creamos el comando para ejecutar la sentencia
                comSqLite = New OleDbCommand(cadenaSelect, conSqLite)
                ' este datatable para leer la tabla de origen
                Dim dtLibro As DataTable = New DataTable
                Dim daLibrop As OleDbDataAdapter = New OleDbDataAdapter(comSqLite)
                daLibrop.Fill(dtLibro)
                For Each row As DataRow In dtLibro.Rows
                    Dim nombre As String = ReadColumnValue(row, lblNombre, 100, False)
                    ' Price and tax are read numerically (0, True); the description uses width 100
                    ' like product names.
                    Dim precio As Double = ReadColumnValue(row, lblPrecio, 0, True)
                    Dim impuesto As Double = ReadColumnValue(row, lblImpuesto, 0, True)
                    ' registro appears twice in the values, and the three markers take nombre,
                    ' precio and impuesto in that order.
                    cadenaSelect = "INSERT INTO [prod]([idProducto],[codigo],[nombre],[coste],[precio],[impuesto])" &
                                   " VALUES(" & registro & ", " & registro & ", ?, " & 30 & ", ?, ?)"
                    comOleDb = New OleDbCommand(cadenaSelect, _dbConnection)
                    comOleDb.Parameters.AddWithValue("@nombre", nombre)
                    comOleDb.Parameters.AddWithValue("@precio", precio)
                    comOleDb.Parameters.AddWithValue("@impuesto", impuesto)
                    Dim registros As Integer = comOleDb.ExecuteNonQuery
                    comOleDb.Dispose()
                    registro += 1
                    ' Same wrapping progress rule as clients, keyed on the already incremented
                    ' registro.
                    If registro Mod 10 = 0 Then
                        If progreso.Value = progreso.Maximum Then
                            progreso.Value = 0
                        Else
                            progreso.Value += 1
                        End If
                    End If
                Next
                dtLibro.Dispose()
                daLibrop.Dispose()
                comSqLite.Dispose()
                ' Only tc is seeded after a service import; tr is left untouched.
                Me.RemoveZeroCounterRow()
                frProgreso.Visible = False
                lblImportacionFinalizada.Visible = True
            End If
        Catch ex As Exception
            frProgreso.Visible = False
            cmdImportar.Visible = True
            Dim result As MsgBoxResult = MsgBox("Se ha producido un error durante la importacion de los datos.", MsgBoxStyle.Information)
        Finally
            conSqLite.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts a single row with value 0 into tc when the count of idConsumicion values in tc is
    ''' zero. It does nothing when that count is above zero and ignores every error.
    ''' </summary>
    Private Sub RemoveZeroCounterRow()
        ' aumentamos la tabla tc
        Try
            ' count(column) counts non-null values, so a table whose rows all have a null
            ' idConsumicion also counts as zero.
            Dim stringConsultaTC As String = "Select count(idConsumicion) as numero from tc"
            Dim comandoTC As OleDbCommand = New OleDbCommand(stringConsultaTC, _dbConnection)
            Dim rsModelos As OleDbDataReader = comandoTC.ExecuteReader()
            If rsModelos.Read() Then
                ' The reader is closed and its command disposed before the variable is reused for
                ' the insert on the same connection.
                If rsModelos("numero") = 0 Then
                    ' la tabla esta vacia, creamos una entrada
                    rsModelos.Close()
                    comandoTC.Dispose()
                    ' The insert gives one value and no column list, so that value fills the first
                    ' column of tc.
                    comandoTC = New OleDbCommand("insert into tc values(0)", _dbConnection)
                    Dim regitros As Integer = comandoTC.ExecuteNonQuery
                    comandoTC.Dispose()
                End If
            End If
            ' Runs on both paths; when the table was empty, the reader and command here were
            ' already closed and disposed above.
            rsModelos.Close()
            comandoTC.Dispose()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Works the same way for tr: it counts idMovimiento values and inserts a single 0 row when the
    ''' count is zero, swallowing any error.
    ''' </summary>
    Private Sub RemoveZeroCounterRowAlt()
        ' aumentamos la tabla tr
        Try
            Dim stringConsultaTR As String = "Select count(idMovimiento) as numero from tr"
            Dim comandoTR As OleDbCommand = New OleDbCommand(stringConsultaTR, _dbConnection)
            Dim rsModelos As OleDbDataReader = comandoTR.ExecuteReader()
            If rsModelos.Read() Then
                If rsModelos("numero") = 0 Then
                    ' la tabla esta vacia, creamos una entrada
                    rsModelos.Close()
                    comandoTR.Dispose()
                    ' As with tc, the single value 0 fills the first column of tr.
                    comandoTR = New OleDbCommand("insert into tr values(0)", _dbConnection)
                    Dim regitros As Integer = comandoTR.ExecuteNonQuery
                    comandoTR.Dispose()
                End If
            End If
            rsModelos.Close()
            comandoTR.Dispose()
        Catch ex As Exception
        End Try
    End Sub
End Class
