' Handles clearing, searching, deleting and saving book products on this form. The Aceptar button
' runs Guardar, which checks whether the product code or barcode is already in use. It then acts
' on the shared accion value: it saves through guardar_datos, or deletes through eliminarProducto.
' guardar_datos validates the form, copies the chosen image into the program's image folder and
' builds a list of "column = value, " pairs. It sends that list to Insert_BD_Local or
' Update_BD_Local, then reloads grid_Productos and selects the product again by autonumProd.
Imports System.Data.OleDb
Imports System.IO
Imports PanelTactil.cTeclado

Partial Public Class frm_ProductoLibro
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Empties every text box, sets every combo to -1 (no selection) and clears the color and image
    ''' tags, but leaves chMostrarEnCaja checked by default.
    ''' </summary>
    Private Sub formLimpio()
        txtnombre.Text = ""
        cbSeccion.SelectedIndex = -1
        cbTemporada.SelectedIndex = -1
        cbAutor.SelectedIndex = -1
        cbEditorial.SelectedIndex = -1
        cbGenero.SelectedIndex = -1
        cbLengua.SelectedIndex = -1
        txtIsbn.Text = ""
        txtNroPag.Text = ""
        txtUbicacion.Text = ""
        txtEncuadernacion.Text = ""
        txtSinopsis.Text = ""
        cbProveedor.SelectedIndex = -1
        txtCodProveedor.Text = ""
        txtCodigoBarras.Text = ""
        txtcodigo.Text = ""
        txtmargen.Text = ""

        txtPrecio.Text = ""
        txtCoste.Text = ""
        txtEntrada.Text = ""
        txtSalida.Text = ""
        txtStockMinimo.Text = ""
        txtStock.Text = ""
        txtImpuesto.Text = ""
        txtSegundoImpuesto.Text = ""
        picColor.BackColor = Color.Transparent
        ' An empty Tag tells guardar_datos to leave the color column out of the SQL.
        picColor.Tag = ""

        picImagen.Image = Nothing
        ' picImagen.Tag holds the source image path that guardar_datos copies and stores by file
        ' name.
        picImagen.Tag = ""
        chMostrarEnCaja.Checked = True
    End Sub

    Private Sub cmdBuscar_Click(sender As Object, e As EventArgs) Handles cmdBuscar.Click
        Dim nombreFormulario As String
        Dim ProductosTextilGenercio = New Buscar.ProductosTextilGenerico
        ' The search returns "name,type" separated by a comma, or an empty string when nothing was
        ' chosen.
        nombreFormulario = ProductosTextilGenercio.Buscar(conn)
        If nombreFormulario <> "" Then
            ' The grid filter is cleared first so the product being looked for is among the
            ' visible rows.
            Principal.Filtrar_DataGridView("", "", datosProductos, grid_Productos)
            Dim nomfor() As String = Split(nombreFormulario, ",")
            Dim nom As String
            Dim tip As String
            ' Only the first two fields are used, so "A,B" gives nom = A and tip = B.
            nom = nomfor(0) : tip = nomfor(1)
            Principal.BuscarEnGrid(nom, tip, "BuscarCampo", "Productos", grid_Productos)
            ' Loads the row the grid is now on into the form controls.
            MostrarProducto()
        End If
    End Sub

    Private Sub Eliminar(sender As System.Object, e As System.EventArgs) Handles cmdEliminar.Click
        'verificamos que no esta caducado el servisio
        Dim tipoLic As String
        tipoLic = licencia.ObtenerTipoLic()

        ' A DEMO licence only shows the expiry notice and never enters delete mode.
        If tipoLic = "DEMO" Then
            Dim f As New Avisos.frmModCaducado(conn, conexOrig_, conPcDeBase_, conLocal_, connArt)
            Dim resp As DialogResult = f.ShowDialog()
        Else
            ' Deleting takes two steps: this only sets accion to "Eliminar" and shows the warning,
            ' and the row is removed when Aceptar runs Guardar.
            ModoCambios()
            accion = "Eliminar"
            Barra(accion)
            lblMensajeEliminar.Visible = True
        End If
    End Sub

    Private Sub Guardar(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click
        Dim id As Long

        ' A value of -1 means no clash was found for this code; any other value is the id of the
        ' product already using it.
        id = Principal.ExisteCodigo(baseDatos, txtcodigo.Text, autonumProd)

        ' The barcode is checked only when it is not empty and the code itself did not clash, so a
        ' code clash is the one reported.
        If txtCodigoBarras.Text.Length > 0 And id = -1 Then
            id = Principal.ComprobarCodBarras(baseDatos, txtCodigoBarras.Text, autonumProd)
        End If

        Select Case accion
            Case propAgregar
                If id = -1 Then
                    If guardar_datos() Then
                        desbloquearPorCodigoLic()
                        ' After a successful add, the edit restriction for this form is read again
                        ' from seguridad.
                        restriccionModificar = seguridad.ObtenerRestriccionModificar(Me.Name)
                    End If
                Else
                    MsgBox("Codigo de prod ya exist: " & Principal.obtenernomProdXCodigo(baseDatos, Str(id)), MsgBoxStyle.Information, "Aviso")
                End If

            Case propModificar
                If id = -1 Then
                    If guardar_datos() Then
                        desbloquearPorCodigoLic()
                    End If
                Else
                    MsgBox("Codigo de prod ya exist: " & Principal.obtenernomProdXCodigo(baseDatos, Str(id)), MsgBoxStyle.Information, "Aviso")
                End If
            ' Deleting skips the code and barcode check.
            Case "Eliminar"
                eliminarProducto()
                desbloquearPorCodigoLic()
        End Select
    End Sub


    Public Function guardar_datos() As Boolean
        Dim sentSql As String = ""
        Dim res As Boolean = False
        ' Exit Function returns the Boolean default False, so Guardar does not call
        ' desbloquearPorCodigoLic when validation fails.
        If validar() = False Then
            Exit Function
        Else
            Dim ndArchDestino As String
            Dim auxStockMin As Double
            Dim auxStock As Double
            Dim auxPrecio As Double
            Dim auxImpuesto1 As Double
            Dim auxImpuesto2 As Double
            Dim auxCoste As Double
            Dim auxMargen As Double

            ' Errors from the copy are ignored so a missing or unreadable image does not stop the
            ' save.
            On Error Resume Next

            ndArchDestino = picImagen.Tag
            Dim destino As String
            Dim archivoNom As String
            destino = ndArchDestino
            archivoNom = Path.GetFileName(destino)

            ' The image is copied into Resources\imagenes under the startup folder, and only its
            ' file name is written to the imagen column.
            FileCopy(ndArchDestino, Application.StartupPath & "\Resources\imagenes\" & archivoNom)

            On Error GoTo 0

            auxPrecio = 0
            auxImpuesto1 = 0
            auxImpuesto2 = 0
            auxCoste = 0
            auxMargen = 0
            ' Empty number fields stay 0; CDbl reads the text using the current culture's decimal
            ' separator.
            If txtPrecio.Text.Length > 0 Then auxPrecio = CDbl(txtPrecio.Text)
            If txtImpuesto.Text.Length > 0 Then auxImpuesto1 = CDbl(txtImpuesto.Text)
            If txtSegundoImpuesto.Text.Length > 0 Then auxImpuesto2 = CDbl(txtSegundoImpuesto.Text)
            If txtCoste.Text.Length > 0 Then auxCoste = CDbl(txtCoste.Text)
            If txtmargen.Text.Length > 0 Then auxMargen = CDbl(txtmargen.Text)

            ' Val reads only the leading number and always uses "." as the decimal point, so
            ' "12abc" gives 12 and "3,5" gives 3.
            If txtStockMinimo.Text.Length > 0 Then auxStockMin = Val(txtStockMinimo.Text)
            If txtStock.Text.Length > 0 Then auxStock = Val(txtStock.Text)

            ' sentSql is a plain "column = value, " list, and every pair, including the last, ends
            ' with ", ".
            sentSql = sentSql & "autonum = " & autonumProd & ", "
            sentSql = sentSql & "codigo= '" & txtcodigo.Text.Replace("'", "''") & "', "
            sentSql = sentSql & "nombre = '" & txtnombre.Text.Replace("'", "''") & "', "

            ' Combo values are added without quotes, as numeric keys.
            sentSql = sentSql & "seccion = " & cbSeccion.SelectedValue & ", "

            sentSql = sentSql & "proveedor = " & cbProveedor.SelectedValue & ", "
            sentSql = sentSql & ""
            sentSql = sentSql & "codigoProv = '" & txtCodProveedor.Text.Replace("'", "''") & "', "
            sentSql = sentSql & "coste = " & auxCoste & ", "
            sentSql = sentSql & "margen = " & auxMargen & ", "
            sentSql = sentSql & "precio = " & auxPrecio & ", "
            sentSql = sentSql & "impuesto = " & auxImpuesto1 & ", "
            sentSql = sentSql & "impuesto2 = " & auxImpuesto2 & ", "
            sentSql = sentSql & "stockmin = " & auxStockMin & ", "
            sentSql = sentSql & "stock = " & auxStock & ", "
            sentSql = sentSql & "coduni = '" & txtCodigoBarras.Text.Replace("'", "''") & "', "
            sentSql = sentSql & ""

            sentSql = sentSql & "isbn = '" & txtIsbn.Text.Replace("'", "''") & "', "
            sentSql = sentSql & "ubicacion = '" & txtUbicacion.Text.Replace("'", "''") & "', "
            sentSql = sentSql & "encuadernacion = '" & txtEncuadernacion.Text.Replace("'", "''") & "', "
            sentSql = sentSql & "nropag = '" & txtNroPag.Text.Replace("'", "''") & "', "
            ' A lookup column is added only when its combo has a value, so when modifying, a combo
            ' with no selection leaves that column unchanged.
            If Not IsNothing(cbTemporada.SelectedValue) Then
                sentSql = sentSql & "temporada = " & IIf(IsNothing(cbTemporada.SelectedValue) = True, "", cbTemporada.SelectedValue) & ", "
            End If
            If Not IsNothing(cbAutor.SelectedValue) Then
                sentSql = sentSql & "autor = " & IIf(IsNothing(cbAutor.SelectedValue) = True, "", cbAutor.SelectedValue) & ", "
            End If
            If Not IsNothing(cbEditorial.SelectedValue) Then
                sentSql = sentSql & "editorial = " & IIf(IsNothing(cbEditorial.SelectedValue) = True, "", cbEditorial.SelectedValue) & ", "
            End If
            If Not IsNothing(cbGenero.SelectedValue) Then
                sentSql = sentSql & "genero = " & IIf(IsNothing(cbGenero.SelectedValue) = True, "", cbGenero.SelectedValue) & ", "
            End If
            If Not IsNothing(cbLengua.SelectedValue) Then
                sentSql = sentSql & "lengua = " & IIf(IsNothing(cbLengua.SelectedValue) = True, "", cbLengua.SelectedValue) & ", "
            End If

            If chMostrarEnCaja.Checked = True Then
                ' The flag is written as -1 for checked and 0 for unchecked.
                sentSql = sentSql & "MostrarEnCaja = " & (-1) & ", "
            ElseIf chMostrarEnCaja.Checked = False Then
                sentSql = sentSql & "MostrarEnCaja = " & (0) & ", "
            End If

            If CStr(picColor.Tag) <> "" Then
                sentSql = sentSql & "color = " & picColor.Tag & ", "
            End If

            sentSql = sentSql & "imagen = '" & archivoNom.Replace("'", "''") & "', "
            sentSql = sentSql & "sinopsis = '" & txtSinopsis.Text.Replace("'", "''") & "', "
            If accion = propAgregar Then
                ' The creation date is set only when adding, in the culture's short date format
                ' between # delimiters.
                sentSql = sentSql & "fecha = #" & Date.Now.ToShortDateString & "#, "
                baseDatos.Insert_BD_Local("productos", sentSql, codigoLic, enServidor, "")
            ElseIf accion = propModificar Then
                ' The update is limited to the current autonumProd and, when enServidor is true,
                ' also to codLicServidor.
                baseDatos.Update_BD_Local("productos", sentSql, codigoLic, enServidor,
                                          "WHERE autonum = " & autonumProd & IIf(enServidor, " AND codigoLic = " & codLicServidor, ""),
                                  True, 3, "Precio", "", idLocal)
            End If

            ' The grid is reloaded so the saved values show, then the same product is selected
            ' again and shown on the form.
            Principal.cargarGridProductos(conn, grid_Productos, datosProductos, False, False, False, True, True)
            Principal.BuscarEnGrid(autonumProd, codigoLic, "BuscarCampo", "Productos", grid_Productos)
            MostrarProducto()
            Return True
        End If
    End Function


End Class
