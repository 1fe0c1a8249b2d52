' Imports products from an Access file into the destination table and shows progress on this form.
' It counts the destination rows first. Above 25 rows it asks whether to delete the rows for
' DestinationKey, keep them and number new rows after them, or cancel. It then reads every row of
' the source file's first table and maps columns through the Tag of each mapping control. Each row
' is inserted through the shared _connection, and barcodes are then back-filled by date. It
' finishes with ResetImportState and RunImportCheck.
Imports System.Data.OleDb

Partial Public Class frmImportacion
    Inherits Form

#Region "    Atributos"


#Region "Cadenas"
#End Region

#Region "Conexiones"
#End Region

#End Region

#Region "Controles"
#End Region



    Private Sub ImportProducts()
        ' Sent as both the store and supplier id of each inserted row and advanced once per source
        ' row, so it stays 5776 unless the user chooses to keep existing rows.
        Dim id_primeraAdmitida As Long = 5776 ' debe ser un valor mayor que cero
        Dim sql As String
        Dim cmd As OleDbCommand
        ' Only this count decides whether the user is asked about existing data; at 25 or fewer
        ' rows the import goes ahead without a prompt.
        Dim total_programas_destino As Long = GetRowTotal()
        '----------------------------------------------------------------------------------------------------------------------------------------------------------
        '       comprobamos si en la tabla destino hay muchas líneas, y si podemos borrar o si mantenemos los registros ya presentes e importamos los datos
        '----------------------------------------------------------------------------------------------------------------------------------------------------------
        If total_programas_destino > 25 Then
            Dim msg As New frmAvisoInfoDestino(DestinationKey, total_programas_destino)
            Dim respuesta As DialogResult = msg.ShowDialog()
            msg.Dispose()
            ' OK deletes, No keeps the rows, and any other result, such as closing the dialog,
            ' leaves without importing anything.
            Select Case respuesta
                Case DialogResult.OK                'SI borrar
                    '-------------- * ** *** **** Borrado de registros **** *** ** * --------------
                    cmd = New OleDbCommand(P01_Sql.Delete_From_Programador & DestinationKey, _connection)
                    cmd.ExecuteNonQuery()
                    cmd.Dispose()

                Case DialogResult.No                'NO borrar. Seguimos importando
                    ' Continues numbering after the existing records, so a count of 300 makes the
                    ' first new row 301.
                    id_primeraAdmitida = GetRecordCount() + 1
                Case Else                           'CANCELAR; Volver
                    Exit Sub
            End Select
        End If


        '-------------------------------------
        '       Proceso de importación
        '-------------------------------------
        Dim cadenaConexion As String = "Provider=Microsoft.Ace.OLEDB.12.0;Data Source=" & _sourceFilePath & ";Persist Security Info=False"  ' Para BBDD Access 2010 .accdb
        ' The source file gets its own connection, while every insert and update goes through
        ' _connection.
        Dim conn As New OleDbConnection(cadenaConexion)

        Try
            conn.Open()

            Select Case conn.State
                Case ConnectionState.Open
                    frProgreso.Visible = True
                    cmdImportar.Visible = False

                    ' Each Tag holds the source column name picked for that field and is passed to
                    ' ReadColumnValue.
                    Dim cmbiNombre_Personas As String = cmdProd_Nombre.Tag
                    Dim cmbiPrecio_coste As String = cmdProd_Precio.Tag
                    Dim cmbiImpuesto_Personas As String = cmdProd_Impuesto.Tag
                    Dim cmbiCoste As String = cmdProd_Coste.Tag
                    Dim cmbiStock_Personas As String = cmdProd_Stock.Tag
                    Dim cmbiCodigoBarras_Productos As String = cmdProd_CBarras.Tag


                    'OBTENER EL NOMBRE DE LA TABLA DE ORIGEN
                    Dim nombre_tabla_origen As String = GetFirstTableName(_sourceFilePath)
                    Dim cmd_copia_Automatica As New OleDbCommand("SELECT * FROM [" & nombre_tabla_origen & "]", conn)
                    Dim dtCopiaAuto_historico_romanas As New DataTable
                    Dim daCopiaAuto_historico_romanas As New OleDbDataAdapter(cmd_copia_Automatica)
                    ' Fill loads the whole source table into memory before any insert runs.
                    Dim filasCopiadas_copiaAuto_historico_romanas As Integer = daCopiaAuto_historico_romanas.Fill(dtCopiaAuto_historico_romanas)


                    For Each fila As DataRow In dtCopiaAuto_historico_romanas.Rows

                        Dim Nombre_Producto As String = ReadColumnValue(fila, cmbiNombre_Personas, 0, False)
                        Dim Precio As Double = ReadColumnValue(fila, cmbiPrecio_coste, 0, False)
                        ' Negative amounts are mirrored, so -12.5 is stored as 12.5. Stock is not
                        ' mirrored and keeps its sign.
                        If Precio < 0 Then Precio = Math.Abs(Precio)
                        Dim Impuesto As Double = ReadColumnValue(fila, cmbiImpuesto_Personas, 0, False)
                        If Impuesto < 0 Then Impuesto = Math.Abs(Impuesto)
                        Dim coste As Double = ReadColumnValue(fila, cmbiCoste, 0, False)
                        If coste < 0 Then coste = Math.Abs(coste)
                        Dim Stock As Double = ReadColumnValue(fila, cmbiStock_Personas, 0, False)
                        Dim CBarras As String = ReadColumnValue(fila, cmbiCodigoBarras_Productos, 0, False)

                        Dim coste_iva As Double = Precio - coste

                        ' IsNot compares object identity, so a row is skipped only when the name
                        ' is that same sentinel instance. A skipped row still uses up an id.
                        If Nombre_Producto IsNot pDEFAULT_Valor_devuelto_erróneo_campoNo_existe Then
                            ' OleDb binds ? placeholders by position, not by name, so the
                            ' AddWithValue calls below must stay in the same order as the column
                            ' list.
                            sql = Sql_P.Insert_into_tabla_Programador & P01_Sql.valores_columnasPROGRAMAS & "?, ?, ?, ?, ?, ?, ?, ?)"
                            cmd = New OleDbCommand(sql, _connection)
                            ' Numbers are sent as text through CStr, which formats them with the
                            ' current culture's decimal separator.
                            cmd.Parameters.AddWithValue("@id_tienda", CStr(id_primeraAdmitida))          'ID TIENDA - Empresa destino
                            cmd.Parameters.AddWithValue("@id_proveedor", CStr(id_primeraAdmitida))       'ID PROVEEDOR - Empresa proveedores destino
                            cmd.Parameters.AddWithValue("@descripcion", If(Nombre_Producto, String.Empty)) 'DESCRIPCIÓN
                            cmd.Parameters.AddWithValue("@codigo_barras", If(CBarras, String.Empty))
                            cmd.Parameters.AddWithValue("@coste", CStr(coste))                           'PRECIO proveedor = Coste del producto
                            cmd.Parameters.AddWithValue("@precio", CStr(Precio))                         'PRECIO cliente = precio del producto
                            cmd.Parameters.AddWithValue("@stock", CStr(Stock))
                            cmd.Parameters.AddWithValue("@impuesto", CStr(Impuesto))
                            cmd.ExecuteNonQuery()
                            cmd.Dispose()
                        End If

                        ' The increment runs for skipped rows too, so ids can leave gaps.
                        id_primeraAdmitida += 1
                        ' The bar moves one step each time the id hits a multiple of 100, and
                        ' wraps back to 5 at Maximum. Starting at 5776, the first step comes at
                        ' 5800, after 24 rows.
                        If (id_primeraAdmitida Mod 100) = 0 Then
                            If progreso.Value = progreso.Maximum Then
                                progreso.Value = 5
                            Else
                                progreso.Value += 1
                            End If
                        End If

                    Next
                    dtCopiaAuto_historico_romanas.Dispose()
                    daCopiaAuto_historico_romanas.Dispose()
                    cmd_copia_Automatica.Dispose()

                    sql = P01_Sql.Programador_SELECT_consultas_UPDATE
                    cmd = New OleDbCommand(sql, _connection)
                    ' The reader stays open on _connection while each UPDATE below runs on that
                    ' same connection.
                    Dim lector_programador As OleDbDataReader = cmd.ExecuteReader

                    While lector_programador.Read
                        ' For each date returned, rows with no barcode take COD_BARRAS from the
                        ' product whose N_producto equals their Nombre_Personas.
                        Dim cmd_update_programador As New OleDbCommand("UPDATE Programador p INNER JOIN PRODUCTOS pr ON p.Nombre_Personas = pr.N_producto SET p.CODIGO_BARRAS = pr.COD_BARRAS WHERE p.CODIGO_BARRAS IS NULL AND p.Fecha = ?;", _connection)
                        cmd_update_programador.Parameters.AddWithValue("@fecha", lector_programador("Fecha"))
                        cmd_update_programador.ExecuteNonQuery()
                        cmd_update_programador.Dispose()
                    End While
                    lector_programador.Close()
                    cmd.Dispose()

                    ' Runs only after all inserts and updates have succeeded.
                    ResetImportState()
                    RunImportCheck()

                    frProgreso.Visible = False
                    lblImportacionFinalizada.Visible = True

            End Select

        Catch ex As Exception
            ' Any exception from opening, reading or inserting ends here and its detail is shown.
            frProgreso.Visible = False
            ' Brings back the import button so the user can retry. Rows inserted before the error
            ' are not rolled back.
            cmdImportar.Visible = True
            Dim response As MsgBoxResult = MsgBox("Se ha producido un error durante la importación; es posible que algunos registros ya se hayan insertado." & vbNewLine & ex.Message, 0, "Imposible realizar la copia")
        Finally
            ' The source connection is released on success and on error alike.
            conn.Dispose()
        End Try

    End Sub



End Class
