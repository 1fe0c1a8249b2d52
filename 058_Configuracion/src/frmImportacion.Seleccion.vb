' Maps columns of a source table, listed in lbOrigen, onto fields of a destination table
' (products, clients or services), then runs the import for that table. Focusing a field button
' makes it the current target in _actionButton and highlights it. Picking a list entry then stores
' the column name in that button's Tag, removes the entry from the list, switches the field's
' status icons and moves focus to the next field, so mapping can go on in sequence. Clicking a
' field button undoes its pairing and puts the column back in the list. DestinationTable decides
' which button group gets focus first and which import routine cmdImportar runs.
Partial Public Class frmImportacion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pairs the list entry just selected with the current target button. It does nothing when no
    ''' button has been focused yet, or when the current button already holds a column.
    ''' </summary>
    Private Sub MoveSourceItemToButton(sender As Object, e As EventArgs) Handles lbOrigen.SelectedIndexChanged
        If Not IsNothing(_actionButton) Then
            ' A button whose Tag is filled ignores further picks until a click on it clears the
            ' Tag.
            If _actionButton.Tag = Nothing Then
                _actionButton.Text &= "" & lbOrigen.Text
                ' The Tag is set before the entry is removed. If the removal raises this event
                ' again while the same button is current, the guard above finds the Tag filled and
                ' stops.
                _actionButton.Tag = lbOrigen.Text
                lbOrigen.Items.RemoveAt(lbOrigen.SelectedIndex)
                ' The import button appears as soon as any one field is mapped.
                cmdImportar.Visible = True

                ' Each case marks the field as mapped and focuses the next button of its group.
                ' That button's GotFocus handler makes it the new _actionButton, so the next list
                ' pick maps the next field. The last field of each group (barcode, postal code,
                ' service tax) moves focus nowhere, so later picks land on a button whose Tag is
                ' already set and are ignored.
                Select Case _actionButton.Name
                    Case cmdProd_Nombre.Name
                        picOk_ProdNombre.Visible = True
                        picNo_ProdNombre.Visible = False
                        cmdProd_Precio.Focus()
                    Case cmdProd_Precio.Name
                        picOk_ProdPrecio.Visible = True
                        picNO_ProdPrecio.Visible = False
                        cmdProd_Impuesto.Focus()
                    Case cmdProd_Impuesto.Name
                        picOk_ProdImpuesto.Visible = True
                        picNO_ProdImpuesto.Visible = False
                        cmdProd_Coste.Focus()
                    Case cmdProd_Coste.Name
                        picOk_ProdCoste.Visible = True
                        picNO_ProdCoste.Visible = False
                        cmdProd_Stock.Focus()
                    Case cmdProd_Stock.Name
                        picOk_ProdStock.Visible = True
                        picNO_ProdStock.Visible = False
                        cmdProd_CBarras.Focus()
                    Case cmdProd_CBarras.Name
                        picOk_ProdCBarras.Visible = True
                        picNO_ProdCBarras.Visible = False

                    Case cmd_Cliente_Nombre.Name
                        picOK_Nombre.Visible = True
                        picNo_Nombre.Visible = False
                        cmd_Cliente_Apellidos.Focus()
                    Case cmd_Cliente_Apellidos.Name
                        picOK_Comercial.Visible = True
                        picNo_Comercial.Visible = False
                        cmd_Cliente_Cif.Focus()
                    Case cmd_Cliente_Cif.Name
                        TaxIdOkIcon.Visible = True
                        TaxIdNoIcon.Visible = False
                        cmd_Cliente_Telefono.Focus()
                    Case cmd_Cliente_Telefono.Name
                        picOK_Telefono.Visible = True
                        picNo_Telefono.Visible = False
                        cmd_Cliente_Movil.Focus()
                    Case cmd_Cliente_Movil.Name
                        picOK_Movil.Visible = True
                        picNo_Movil.Visible = False
                        cmd_Cliente_Email.Focus()
                    Case cmd_Cliente_Email.Name
                        picOK_Email.Visible = True
                        picNo_Email.Visible = False
                        cmd_Cliente_Direccion.Focus()
                    Case cmd_Cliente_Direccion.Name
                        picOK_Direccion.Visible = True
                        picNo_Direccion.Visible = False
                        cmd_Cliente_Poblacion.Focus()
                    Case cmd_Cliente_Poblacion.Name
                        picOK_Poblacion.Visible = True
                        picNo_Poblacion.Visible = False
                        cmd_Cliente_Provincia.Focus()
                    Case cmd_Cliente_Provincia.Name
                        picOK_Provincia.Visible = True
                        picNo_Provincia.Visible = False
                        cmd_Cliente_CP.Focus()
                    Case cmd_Cliente_CP.Name
                        PostalCodeOkIcon.Visible = True
                        PostalCodeNoIcon.Visible = False

                    Case cmdServ_Descripcion.Name
                        cmdOKServ_Descripcion.Visible = True
                        cmdNOServ_Descripcion.Visible = False
                        cmdServ_Precio.Focus()
                    Case cmdServ_Precio.Name
                        cmdOKServ_Precio.Visible = True
                        cmdNOServ_Precio.Visible = False
                        cmdServ_Impuesto.Focus()
                    Case cmdServ_Impuesto.Name
                        cmdOKServ_Impuesto.Visible = True
                        cmdNOServ_Impuesto.Visible = False
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any DestinationTable value other than "producto" or "cliente" falls through to the services
    ''' import.
    ''' </summary>
    Private Sub RouteFieldFocus(sender As Object, e As EventArgs) Handles cmdImportar.Click
        If DestinationTable = "producto" Then
            ImportProducts()
        ElseIf DestinationTable = "cliente" Then
            ImportClients()
        Else
            ImportServices()
        End If
    End Sub

    ''' <summary>
    ''' Returns the highest ixPos in DestinationTable, or 0 when the table has no rows and MAX
    ''' yields NULL. _dbConnection must already be open for ExecuteReader to run.
    ''' </summary>
    Private Function LoadCountFirst() As Long
        Dim Ret As Long = 0

        ' The column is qualified with a fixed table name while the FROM clause takes
        ' DestinationTable, so the query only resolves when the two refer to the same table.
        Dim cmdPto As New OleDb.OleDbCommand("Select Max(ixProductos.ixPos) from " & DestinationTable, _dbConnection)
        Dim misDatosPto As OleDb.OleDbDataReader = cmdPto.ExecuteReader()
        If misDatosPto.Read() AndAlso Not IsDBNull(misDatosPto(0)) Then Ret = misDatosPto(0)
        misDatosPto.Close()
        cmdPto.Dispose()

        Return Ret
    End Function

    ''' <summary>
    ''' Same pattern as LoadCountFirst, reading the maximum of ixClientes.ixPos; an empty table
    ''' gives 0.
    ''' </summary>
    Private Function LoadCountSecond() As Long
        Dim Ret As Long = 0

        Dim cmdPto As New OleDb.OleDbCommand("Select Max(ixClientes.ixPos) from " & DestinationTable, _dbConnection)
        Dim misDatosPto As OleDb.OleDbDataReader = cmdPto.ExecuteReader()
        If misDatosPto.Read() AndAlso Not IsDBNull(misDatosPto(0)) Then Ret = misDatosPto(0)
        misDatosPto.Close()
        cmdPto.Dispose()

        Return Ret
    End Function

    ''' <summary>
    ''' Same pattern again for ixServicios.ixPos, returning 0 when the maximum is NULL.
    ''' </summary>
    Private Function LoadCountThird() As Long
        Dim Ret As Long = 0

        Dim cmdPto As New OleDb.OleDbCommand("Select Max(ixServicios.ixPos) from " & DestinationTable, _dbConnection)
        Dim misDatosPto As OleDb.OleDbDataReader = cmdPto.ExecuteReader()
        If misDatosPto.Read() AndAlso Not IsDBNull(misDatosPto(0)) Then Ret = misDatosPto(0)
        misDatosPto.Close()
        cmdPto.Dispose()

        Return Ret
    End Function

    ''' <summary>
    ''' Runs DestinationTable itself as the command text and returns the first column of the first
    ''' row read, or 0 when no row comes back.
    ''' </summary>
    Private Function LoadCountFourth() As Long
        Dim Ret As Long = 0

        Dim cmdPto As New OleDb.OleDbCommand("" & DestinationTable, _dbConnection)
        Dim misDatosPto As OleDb.OleDbDataReader = cmdPto.ExecuteReader()
        ' No DBNull check here, unlike the three functions above; the value is converted
        ' implicitly to Long.
        If misDatosPto.Read() Then Ret = misDatosPto(0)
        misDatosPto.Close()
        cmdPto.Dispose()

        Return Ret
    End Function

    ''' <summary>
    ''' Funcion que devuelve el contenido de un campo de la tabla
    ''' </summary>
    ''' <param name="myRow">Fila de datos</param>
    ''' <param name="cpCampo">Columna a rescatar el contenido</param>
    Private Function ReadColumnValue(ByVal myRow As DataRow, ByVal cpCampo As String, ByVal maxLen As Integer, ByVal bCaracReserv As Boolean) As String
        ' maxLen only applies when bCaracReserv is False; in the other mode the result is forced
        ' to be numeric instead.
        Dim DatoCampo As String

        If Len(cpCampo) > 0 Then
            ' A "+" joins two source columns into one value. For "Nombre+Apellidos" with "Ana" and
            ' "Ruiz" the result is "Ana Ruiz". Only the first two parts are read, and a NULL
            ' second column leaves a trailing space, as in "Ana ".
            If InStr(cpCampo, "+") > 0 Then
                Dim Campo As String = Split(cpCampo, "+")(0)
                ' DataRow.Item throws when the named column is not in the row's table, so every
                ' name given here must exist in the source data.
                DatoCampo = IIf(IsDBNull(myRow.Item(Campo)) = True, "", myRow.Item(Campo))
                Campo = Split(cpCampo, "+")(1)
                DatoCampo = DatoCampo & " " & IIf(IsDBNull(myRow.Item(Campo)) = True, "", myRow.Item(Campo))
            Else
                ' A NULL column becomes the empty string rather than Nothing, so the text steps
                ' below always have a string to work on.
                DatoCampo = IIf(IsDBNull(myRow.Item(cpCampo)) = True, "", myRow.Item(cpCampo))
            End If
        Else
            DatoCampo = ""
        End If

        ' Text mode: apostrophes and carriage returns become spaces and the result is cut to
        ' maxLen. With maxLen 5, "O'Brien" becomes "O Brien" and then "O Bri".
        If bCaracReserv = False Then
            DatoCampo = Replace(DatoCampo, "'", " ")
            ' CChar keeps only the first character of vbCrLf, so just the carriage return is
            ' replaced here.
            DatoCampo = Replace(DatoCampo, CChar(vbCrLf), " ")
            If Len(DatoCampo) > maxLen Then DatoCampo = DatoCampo.Substring(0, maxLen)
        Else
            ' Numeric mode: any value IsNumeric rejects, including the empty string from a blank
            ' or NULL column, becomes "1". "12" is returned as is, "abc" gives "1".
            If Not IsNumeric(DatoCampo) Then DatoCampo = "1"
        End If

        Return DatoCampo
    End Function

    ''' <summary>
    ''' Runs on every activation of the form, so returning to it puts focus back on the first field
    ''' of the current group. That focus also makes the field the _actionButton through the GotFocus
    ''' handler.
    ''' </summary>
    Private Sub FocusNextField(sender As Object, e As EventArgs) Handles Me.Activated
        If DestinationTable = "producto" Then
            cmdProd_Nombre.Focus()
        ElseIf DestinationTable = "cliente" Then
            cmd_Cliente_Nombre.Focus()
        Else
            cmdServ_Descripcion.Focus()
        End If
    End Sub

    Private Sub RestoreSourceItem(sender As Object, e As EventArgs) Handles _
        cmdProd_CBarras.Click, cmdProd_Stock.Click, cmdProd_Coste.Click, _
        cmdProd_Impuesto.Click, cmdProd_Precio.Click, cmdProd_Nombre.Click, _
        cmd_Cliente_CP.Click, cmd_Cliente_Provincia.Click, cmd_Cliente_Poblacion.Click, _
        cmd_Cliente_Direccion.Click, cmd_Cliente_Email.Click, cmd_Cliente_Movil.Click, _
        cmd_Cliente_Telefono.Click, cmd_Cliente_Cif.Click, cmd_Cliente_Apellidos.Click, _
        cmd_Cliente_Nombre.Click, cmdServ_Impuesto.Click, cmdServ_Precio.Click, _
        cmdServ_Descripcion.Click

        ' The clicked button becomes the target even when it holds no column, so the next list
        ' pick will map onto it.
        _actionButton = sender

        ' Any click marks the field as unmapped, whether or not it held a column.
        Select Case _actionButton.Name
            Case = cmdProd_Nombre.Name
                picOk_ProdNombre.Visible = False
                picNo_ProdNombre.Visible = True
            Case = cmdProd_Precio.Name
                picOk_ProdPrecio.Visible = False
                picNO_ProdPrecio.Visible = True
            Case = cmdProd_Impuesto.Name
                picOk_ProdImpuesto.Visible = False
                picNO_ProdImpuesto.Visible = True
            Case = cmdProd_Coste.Name
                picOk_ProdCoste.Visible = False
                picNO_ProdCoste.Visible = True
            Case = cmdProd_Stock.Name
                picOk_ProdStock.Visible = False
                picNO_ProdStock.Visible = True
            Case = cmdProd_CBarras.Name
                picOk_ProdCBarras.Visible = False
                picNO_ProdCBarras.Visible = True

            Case cmd_Cliente_Nombre.Name
                picOK_Nombre.Visible = False
                picNo_Nombre.Visible = True
            Case = cmd_Cliente_Apellidos.Name
                picOK_Comercial.Visible = False
                picNo_Comercial.Visible = True
            Case = cmd_Cliente_Cif.Name
                TaxIdOkIcon.Visible = False
                TaxIdNoIcon.Visible = True
            Case = cmd_Cliente_Telefono.Name
                picOK_Telefono.Visible = False
                picNo_Telefono.Visible = True
            Case = cmd_Cliente_Movil.Name
                picOK_Movil.Visible = False
                picNo_Movil.Visible = True
            Case = cmd_Cliente_Email.Name
                picOK_Email.Visible = False
                picNo_Email.Visible = True
            Case = cmd_Cliente_Direccion.Name
                picOK_Direccion.Visible = False
                picNo_Direccion.Visible = True
            Case = cmd_Cliente_Poblacion.Name
                picOK_Poblacion.Visible = False
                picNo_Poblacion.Visible = True
            Case = cmd_Cliente_Provincia.Name
                picOK_Provincia.Visible = False
                picNo_Provincia.Visible = True
            Case = cmd_Cliente_CP.Name
                PostalCodeOkIcon.Visible = False
                PostalCodeNoIcon.Visible = True

            Case = cmdServ_Descripcion.Name
                cmdOKServ_Descripcion.Visible = False
                cmdNOServ_Descripcion.Visible = True
            Case = cmdServ_Precio.Name
                cmdOKServ_Precio.Visible = False
                cmdNOServ_Precio.Visible = True
            Case = cmdServ_Impuesto.Name
                cmdOKServ_Impuesto.Visible = False
                cmdNOServ_Impuesto.Visible = True
        End Select

        ' Si la variable _actionButton.Tag tiene un valor es porque se ha seleccionado anteriormente un campo de la tabla de origen de datos y ahora al desasignar, este se devuelve a la tabla de origen
        If Not IsNothing(_actionButton.Tag) Then
            '//   Se desasigna el valor anterior del puente "tag" para que se asigne el nuevo valor
            Dim i = lbOrigen.Items.Add(_actionButton.Tag)
            _actionButton.Tag = Nothing
            ' Cuts the caption at the first " >> ", so "Nombre >> NOMBRE_CLI" becomes "Nombre". If
            ' the separator is absent, IndexOf gives -1 and Substring throws.
            _actionButton.Text = _actionButton.Text.Substring(0, _actionButton.Text.IndexOf(" >> "))
        End If
    End Sub

    Private Sub HighlightClickedButton(sender As Object, e As EventArgs) Handles _
        cmdProd_CBarras.GotFocus, cmdProd_Stock.GotFocus, cmdProd_Coste.GotFocus, _
        cmdProd_Impuesto.GotFocus, cmdProd_Precio.GotFocus, cmdProd_Nombre.GotFocus, _
        cmd_Cliente_CP.GotFocus, cmd_Cliente_Provincia.GotFocus, cmd_Cliente_Poblacion.GotFocus, _
        cmd_Cliente_Direccion.GotFocus, cmd_Cliente_Email.GotFocus, cmd_Cliente_Movil.GotFocus, _
        cmd_Cliente_Telefono.GotFocus, cmd_Cliente_Cif.GotFocus, cmd_Cliente_Apellidos.GotFocus, _
        cmd_Cliente_Nombre.GotFocus, cmdServ_Impuesto.GotFocus, cmdServ_Precio.GotFocus, _
        cmdServ_Descripcion.GotFocus

        ' Focus, not only a click, selects the target. This is what lets the Focus calls in
        ' MoveSourceItemToButton move the mapping along.
        _actionButton = sender
        _actionButton.BackColor = Color.Yellow
    End Sub

    Private Sub CopyExitColorToSender(sender As Object, e As EventArgs) Handles _
        cmdProd_CBarras.LostFocus, cmdProd_Stock.LostFocus, cmdProd_Coste.LostFocus, _
        cmdProd_Impuesto.LostFocus, cmdProd_Precio.LostFocus, cmdProd_Nombre.LostFocus, _
        cmd_Cliente_CP.LostFocus, cmd_Cliente_Provincia.LostFocus, cmd_Cliente_Poblacion.LostFocus, _
        cmd_Cliente_Direccion.LostFocus, cmd_Cliente_Email.LostFocus, cmd_Cliente_Movil.LostFocus, _
        cmd_Cliente_Telefono.LostFocus, cmd_Cliente_Cif.LostFocus, cmd_Cliente_Apellidos.LostFocus, _
        cmd_Cliente_Nombre.LostFocus, cmdServ_Impuesto.LostFocus, cmdServ_Precio.LostFocus, _
        cmdServ_Descripcion.LostFocus

        ' Buttons fall back to cmdSalir's background colour rather than a stored original, so
        ' changing cmdSalir's colour changes every unfocused field button. The late-bound access
        ' on sender needs Option Strict Off.
        sender.BackColor = cmdSalir.BackColor
    End Sub

End Class
