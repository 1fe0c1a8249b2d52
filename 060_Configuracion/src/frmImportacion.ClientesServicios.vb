' Imports client and service records from an external data file into the application's own
' database. The source file is read through a separate OLE DB connection, and rows are written
' through the form's shared _connection. Both import routines take the same path. They count the
' rows already in the destination and let the user replace them, append after them or cancel. Then
' they load every row of the source file's first table into a DataTable and insert each row with
' SQL built by joining fragments from mBD. Source column names come from the Tag of the mapping
' buttons, and the service import finishes by calling ResetImportState.
Imports System.Data.OleDb

Partial Public Class frmImportacion
    Inherits System.Windows.Forms.Form


#Region "Clientes"

    Private Sub ImportClients()

        ' Numbers each inserted record and also drives the progress bar. It starts at 1 unless the
        ' user chooses to append.
        Dim nproduc As Long = 1
        Dim num As Long
        Dim auxnombre, auxtelefono, auxapellido, auxemail, auxdireccion, auxpoblacion, auxprovincia, auxmovil, auxcif, cpostal As String

        num = GetRowTotal()
        If num > 0 Then    'Si hay articulos se pregunta qué se quiere hacer
            ' The dialog receives the destination key and the existing row count. It is disposed
            ' right after ShowDialog because a modal form is not disposed when it closes.
            Dim frm As New frmAvisoInfoDestino(DestinationKey, CStr(num))
            Dim resp As System.Windows.Forms.DialogResult
            resp = frm.ShowDialog()
            frm.Dispose()
            If resp = Windows.Forms.DialogResult.Yes Then
                'Borrar articulos y luego hacer la importación
                Dim Borrararticulos As New OleDbCommand(mBD.CadSQL_DeleteFila & DestinationKey, _connection)
                ' The delete runs before the Try block, so the old rows are already gone even if
                ' the import that follows fails.
                Borrararticulos.ExecuteNonQuery()
                Borrararticulos.Dispose()
            ElseIf resp = Windows.Forms.DialogResult.No Then
                ' Appending continues the numbering after the existing records. For example, with
                ' 12 records the first imported row gets number 13.
                nproduc = GetRecordCount() + 1
            Else
                ' Any answer other than Yes or No cancels the import without touching the
                ' destination.
                Exit Sub
            End If
        End If

        ' This connection reaches the source file only. The destination is still written through
        ' _connection, so both connections stay open during the loop.
        Dim connectionString As String = mBD.CadConnectionADO + _sourceFilePath + mBD.CadConnectionADO_Final
        Dim conn As New OleDbConnection(connectionString)
        Dim comando As OleDbCommand
        Dim sConsulta As String

        'Abrimos la BBDD con los registros a importar
        Try
            conn.Open()
            If conn.State = ConnectionState.Open Then
                frProgreso.Visible = True            'Mostramos el mensaje al usuario que espere
                ' Hiding the button keeps the import from being started a second time while it
                ' runs. Only a failed import makes it visible again.
                cmdImportar.Visible = False

                ' Each Tag holds the name of the source column mapped to that client field.
                auxnombre = cmd_Cliente_Nombre.Tag
                auxapellido = cmd_Cliente_Apellidos.Tag
                auxtelefono = cmd_Cliente_Telefono.Tag
                auxemail = cmd_Cliente_Email.Tag
                auxdireccion = cmd_Cliente_Direccion.Tag
                auxpoblacion = cmd_Cliente_Poblacion.Tag
                auxprovincia = cmd_Cliente_Provincia.Tag
                auxmovil = cmd_Cliente_Movil.Tag
                auxcif = cmd_Cliente_Cif.Tag
                cpostal = cmd_Cliente_CP.Tag

                ' Only the table returned by GetFirstTableName is read, so other tables in the
                ' source file are ignored.
                sConsulta = GetFirstTableName(_sourceFilePath)
                comando = New OleDbCommand(mBD.CadSQL_SelectMax & sConsulta & mBD.CadSQL_SelectFinal, conn)
                Dim dt As New DataTable()
                Dim dta As New OleDbDataAdapter(comando)
                ' All source rows are loaded into memory before the first insert runs.
                Dim regs As Integer = dta.Fill(dt)

                For Each row As DataRow In dt.Rows
                    'Tomamos los valores para Nombre, Apellidos, Telefono y Correo
                    Dim valnombre As String
                    ' Each field is read from the row by its mapped column name. The numeric and
                    ' Boolean arguments differ per field and are passed straight to
                    ' ReadColumnValue.
                    valnombre = ReadColumnValue(row, auxnombre, 30, True)
                    Dim valapellido As String
                    valapellido = ReadColumnValue(row, auxapellido, 30, True)
                    Dim valtelef As String
                    valtelef = ReadColumnValue(row, auxtelefono, 20, True)
                    Dim valemail As String
                    valemail = ReadColumnValue(row, auxemail, 50, True)
                    Dim valdireccion As String
                    valdireccion = ReadColumnValue(row, auxdireccion, 50, True)
                    Dim valpoblacion As String
                    valpoblacion = ReadColumnValue(row, auxpoblacion, 30, True)
                    Dim valprovincia As String
                    valprovincia = ReadColumnValue(row, auxprovincia, 30, True)
                    Dim valmovil As String
                    valmovil = ReadColumnValue(row, auxmovil, 20, True)
                    Dim valcif As String
                    valcif = ReadColumnValue(row, auxcif, 20, True)
                    Dim valcpostal As String
                    valcpostal = ReadColumnValue(row, cpostal, 8, True)

                    Dim psqlupd As String()
                    ' The fragments are joined with no separators, so their order must match the
                    ' column list in the mBD insert strings. The record number appears twice, and
                    ' the date goes in as its CStr text.
                    psqlupd = {mBD.CadSQL_InsertClientes, CStr(nproduc), mBD.CadSQL_Coma, CStr(nproduc), mBD.CadSQL_ComaComill,
                            EscapeSqlLiteral(valnombre), mBD.CadSQL_ComillComaComill,
                            EscapeSqlLiteral(valapellido), mBD.CadSQL_InsertClientes_Cif,
                            EscapeSqlLiteral(valcif), mBD.CadSQL_ComillComaComill,
                            EscapeSqlLiteral(valtelef), mBD.CadSQL_ComillComaComill,
                            EscapeSqlLiteral(valmovil), mBD.CadSQL_ComillComaComill,
                            EscapeSqlLiteral(valdireccion), mBD.CadSQL_ComillComaComill,
                            EscapeSqlLiteral(valpoblacion), mBD.CadSQL_ComillComaComill,
                            EscapeSqlLiteral(valprovincia), mBD.CadSQL_ComillComaComill,
                            EscapeSqlLiteral(valcpostal), mBD.CadSQL_InsertClientes_EMail,
                            EscapeSqlLiteral(valemail), mBD.CadSQL_ComillComaComill,
                            CStr(Now.Date), mBD.CadSQL_InsertClientes_Final}

                    Dim cadupd As String = String.Concat(psqlupd)
                    ' Each insert executes on its own, so rows inserted before a failure stay in
                    ' the destination.
                    Dim comandoupd As New OleDbCommand(cadupd, _connection)
                    Dim cupd As Integer = comandoupd.ExecuteNonQuery()
                    comandoupd.Dispose()

                    ' The counter is incremented before the check, so the bar advances when it
                    ' reaches 4, 8, 12 and so on. That is once every four rows, and the bar wraps
                    ' back to 0 after reaching Maximum.
                    nproduc += 1
                    If (nproduc Mod 4) = 0 Then                                     'Actualizamos la barra de progreso
                        If progreso.Value = progreso.Maximum Then
                            progreso.Value = 0
                        Else
                            progreso.Value += 1
                        End If
                    End If

                Next
                dt.Dispose()
                dta.Dispose()
                comando.Dispose()

                frProgreso.Visible = False          'Quitamos el mensaje de espera
                ' The completion label is shown only when the whole loop finished without an
                ' exception.
                lblImportacionFinalizada.Visible = True
            End If
        Catch ex As Exception
            ' Any failure in opening, reading or inserting restores the import button and shows
            ' one generic access-error message.
            frProgreso.Visible = False
            cmdImportar.Visible = True
            Dim values As MsgBoxResult = MsgBox(My.Resources.strErrAccesoBBDD, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, My.Resources.strErrTitulo)
        Finally
            ' Only the source connection is closed here, while _connection stays open for the rest
            ' of the form.
            conn.Dispose()
        End Try

    End Sub
#End Region

#Region "Servicios"

    Private Sub ImportServices()

        Dim nproduc As Long = 1
        Dim num As Long
        ' Three mapped source columns are used: description, price and tax.
        Dim auxdesc, auxpven, auximp As String

        num = GetRowTotal()
        If num > 0 Then    'Si hay articulos se pregunta qué se quiere hacer
            Dim frm As New frmAvisoInfoDestino(DestinationKey, CStr(num))
            Dim resp As System.Windows.Forms.DialogResult
            resp = frm.ShowDialog()
            frm.Dispose()
            If resp = Windows.Forms.DialogResult.Yes Then
                'Borrar articulos y luego hacer la importación
                Dim Borrararticulos As New OleDbCommand(mBD.CadSQL_DeleteFila & DestinationKey, _connection)
                ' The return value of ExecuteNonQuery is stored but never read.
                Dim Borradofinalizado As Integer = Borrararticulos.ExecuteNonQuery()
                Borrararticulos.Dispose()
            ElseIf resp = Windows.Forms.DialogResult.No Then
                nproduc = GetRecordCount() + 1
            Else
                Exit Sub
            End If
        End If

        Dim connectionString As String = mBD.CadConnectionADO + _sourceFilePath + mBD.CadConnectionADO_Final
        Dim conn As New OleDbConnection(connectionString)
        Dim comando As OleDbCommand
        Dim sConsulta As String

        'Abrimos la BBDD con los registros a importar
        Try
            conn.Open()
            If conn.State = ConnectionState.Open Then
                frProgreso.Visible = True            'Mostramos el mensaje al usuario que espere
                cmdImportar.Visible = False

                auxdesc = cmdServ_Descripcion.Tag
                auxpven = cmdServ_Precio.Tag
                auximp = cmdServ_Impuesto.Tag

                sConsulta = GetFirstTableName(_sourceFilePath)
                comando = New OleDbCommand(mBD.CadSQL_SelectMax & sConsulta & mBD.CadSQL_SelectFinal, conn)
                Dim dt As New DataTable()
                Dim dta As New OleDbDataAdapter(comando)
                Dim regs As Integer = dta.Fill(dt)

                For Each row As DataRow In dt.Rows
                    'Tomamos los valores para descripción
                    Dim valdesc As String
                    ' Unlike every other field, the description is read with False as the last
                    ' argument.
                    valdesc = ReadColumnValue(row, auxdesc, 40, False)
                    Dim valprecio As Double
                    ' CDbl throws on text that is not numeric, and the exception ends the whole
                    ' import in the Catch block.
                    valprecio = CDbl(ReadColumnValue(row, auxpven, 18, True))
                    Dim valimp As Double
                    valimp = CDbl(ReadColumnValue(row, auximp, 3, True))

                    Dim psqlupd As String()
                    ' Price and tax are converted back to text with CStr before being placed in
                    ' the SQL.
                    psqlupd = {mBD.CadSQL_InsertServicios, CStr(nproduc), mBD.CadSQL_Coma, CStr(nproduc), mBD.CadSQL_ComaComill,
                        EscapeSqlLiteral(valdesc), mBD.CadSQL_InsertServicios_Tarifa,
                        CStr(mBDMovimiento.cTRUE), mBD.CadSQL_ComaComill,
                        CStr(valprecio), mBD.CadSQL_ComillComaComill,
                        CStr(valimp), mBD.CadSQL_InsertServicios_Final}

                    Dim cadupd As String = String.Concat(psqlupd)
                    Dim comandoupd As New OleDbCommand(cadupd, _connection)
                    comandoupd.ExecuteNonQuery()
                    comandoupd.Dispose()

                    nproduc += 1
                    If (nproduc Mod 4) = 0 Then                                     'Actualizamos la barra de progreso
                        If progreso.Value = progreso.Maximum Then
                            progreso.Value = 0
                        Else
                            progreso.Value += 1
                        End If
                    End If

                Next
                dt.Dispose()
                dta.Dispose()
                comando.Dispose()

                ' Runs only after every service row was inserted, and never on the failure path.
                ResetImportState()

                frProgreso.Visible = False          'Quitamos el mensaje de espera
                lblImportacionFinalizada.Visible = True
            End If
        Catch ex As Exception
            frProgreso.Visible = False
            cmdImportar.Visible = True
            Dim values As MsgBoxResult = MsgBox(My.Resources.strErrAccesoBBDD, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, My.Resources.strErrTitulo)
        Finally
            conn.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Queries the general service on the shared connection. If the first row's code equals
    ''' mBDServicios.CodigoSG, it runs the general-service insert. Every exception is swallowed, so
    ''' a failure here never reaches the caller.
    ''' </summary>
    Private Sub ResetImportState()
        'Se genera el servicio general
        Try
            Dim conS As String
            conS = mBDServicios.CadSQL_SelectServGeneral
            Dim com As New OleDbCommand(conS, _connection)
            Dim r As OleDbDataReader = com.ExecuteReader()
            If r.Read() Then
                Select Case r.Item(mBDServicios.CampoCodigo)
                    Case mBDServicios.CodigoSG
                        ' The reader must be closed before another command runs on the same OLE DB
                        ' connection, otherwise ExecuteNonQuery throws.
                        r.Close()
                        com.Dispose()
                        com = New OleDbCommand(mBDServicios.CadSQL_InsertServGeneral, _connection)
                        Dim p As Integer = com.ExecuteNonQuery()
                        com.Dispose()
                End Select
            End If

            ' Closing again is harmless when the Case branch already closed the reader and
            ' disposed the command. It still covers the paths where no row was read or the code
            ' did not match.
            r.Close()
            com.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Takes the first character of mBD.CadSQL_ComillComaComill as the quote character and doubles
    ''' every occurrence of it. A value with one quote character comes back with two, so it stays
    ''' inside its literal. Null or empty input is returned unchanged.
    ''' </summary>
    Private Function EscapeSqlLiteral(ByVal value As String) As String
        If String.IsNullOrEmpty(value) Then Return value
        Dim quote As String = mBD.CadSQL_ComillComaComill.Substring(0, 1)
        Return value.Replace(quote, quote & quote)
    End Function


#End Region

End Class
