' Edits elaborated products in a form: it validates the fields, builds a string of column
' assignments, and passes it to ClaseLocal for an insert, an update or a soft delete keyed on
' Id_pestnet. The pending operation lives in movdesdeSQL as "I", "E" or "D". ModoCambios and
' eliminarProducto set it, and EDITARPRODUCTO acts on it. After saving or deleting, the product
' grid is reloaded and MostrarProducto redraws the form. A licence check on Shown can close the
' form before any editing happens.
Imports System.Data.OleDb

Imports FacturacionElectronicaPeru.FuncionesComunes

Partial Public Class frm_ProdElaborado
    Inherits System.Windows.Forms.Form

    Private ClsProducto As Principal
    Private _conexion As OleDbConnection
    Private [redim] As Utilidades.Redimensionar
    Private ClsColorear As Utilidades.Colorear
    Private empresa As String
    Private usuario As String
    Private Password As String
    Private TEMA As String
    ''' <summary>
    ''' Shared across instances; it is cleared when the licence check closes the form.
    ''' </summary>
    Private Shared frmIntroducirImagen As frm_ProdElaborado
    Private ClaseLocal As Utilidades.ConexionBD
    Dim ClasUtilidades As Utilidades.Utilidades1
    ''' <summary>
    ''' Holds the result of ObtenerRestriccionModificar for this form's name; together with
    ''' restringirModif it decides whether edits switch the form into change mode.
    ''' </summary>
    Dim cambios As Boolean
    Dim restringirModif, restringirConsul As Boolean
    Dim empresa_codigo As String
    Dim Id_empresa As Long
    ''' <summary>
    ''' Key of the current product, used for the duplicate-code check, the update and delete
    ''' filters, and the grid search after saving.
    ''' </summary>
    Dim Id_pestnet As Long
    ''' <summary>
    ''' Pending operation letter: "I" insert, "E" edit, "D" delete; empty until a mode is chosen.
    ''' </summary>
    Dim movdesdeSQL As String
    Dim Id_usuario As String '---codigo del usuario conectado
    Dim grid_ds As BindingSource

    ''' <summary>
    ''' Recomputes the margin as price minus cost, e.g. price 10 and cost 6.5 give "3.50" with two
    ''' decimals in the current culture. Change mode is entered only when both permission flags are
    ''' True, and the edit panels appear only once price and tax are filled.
    ''' </summary>
    Private Sub txtmargen_TextChanged(sender As Object, e As EventArgs)

        If txtCoste.Text <> "" And txtPrecio.Text <> "" Then
            ' The two text values are converted to numbers implicitly before subtracting.
            txtmargen.Text = FormatNumber(txtPrecio.Text - txtCoste.Text, 2)
        End If
        If cambios = True Then
            If restringirModif = True Then
                ModoCambios()
                If txtPrecio.Text.Length > 0 And txtImpuesto.Text.Length > 0 Then
                    frCaracteristicas.Visible = True
                    frGrids.Visible = True
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Puts the form into change mode: the save/cancel frame sits at the top, aligned with the
    ''' navigation buttons, and the ingredients panel covers the form from its origin with the grid
    ''' panel's colour.
    ''' </summary>
    Sub ModoCambios()
        fm_boton.Top = 0
        fm_boton.Left = cmdPrimero.Left
        fm_boton.Visible = True
        lblMensajeEliminar.Visible = False
        frIngredientes.Visible = True
        frIngredientes.BackColor = frGrids.BackColor
        frIngredientes.Top = 0
        frIngredientes.Left = 0
        ' Only fills an empty mode, so a "D" set by eliminarProducto or an existing "I" is kept.
        If movdesdeSQL = "" Then movdesdeSQL = "E"
    End Sub

    ''' <summary>
    ''' After resetting the display, re-reads the modify permission so the next edit is gated again.
    ''' </summary>
    Private Sub NuevoProducto(sender As Object, e As EventArgs)

        NuevoProd()
        cambios = ClsColorear.ObtenerRestriccionModificar(Me.Name)

    End Sub

    ''' <summary>
    ''' Leaves change mode by hiding the button frame and the ingredients panel, then reloads the
    ''' current product into the controls.
    ''' </summary>
    Private Sub NuevoProd()
        fm_boton.Visible = False
        txtCodigoBarras.Visible = True
        Label5.Visible = True
        frIngredientes.Visible = False
        MostrarProducto()

    End Sub

    ''' <summary>
    ''' Dispatches on movdesdeSQL. Inserts and edits go ahead only when ExisteCodigo returns -1; any
    ''' other value is treated as the id of a product already using the code, and its name is shown.
    ''' Deletion skips the code check.
    ''' </summary>
    Private Sub EDITARPRODUCTO(sender As Object, e As EventArgs)
        Dim EXISTEPROD As Long
        EXISTEPROD = ClsProducto.ExisteCodigo(ClaseLocal, txtcodigo.Text, Id_pestnet)
        Select Case movdesdeSQL
            Case "I" 'nuevo
                If EXISTEPROD = -1 Then
                    If (guardar_datos() = True) Then
                        ' Only the insert path refreshes the modify permission after a successful
                        ' save.
                        NuevoProd()
                        cambios = ClsColorear.ObtenerRestriccionModificar(Me.Name)
                    End If

                Else
                    MsgBox("Ya existe un producto con ese código " + ClsProducto.obtenernomProdXCodigo(ClaseLocal, Str(EXISTEPROD)), MsgBoxStyle.Information, "Aviso")
                    Exit Sub
                End If
            Case "E" 'editar
                If EXISTEPROD = -1 Then
                    If (guardar_datos() = True) Then

                        NuevoProd()

                    End If
                Else
                    MsgBox("Ya existe un producto con ese código " + ClsProducto.obtenernomProdXCodigo(ClaseLocal, Str(EXISTEPROD)), MsgBoxStyle.Information, "Aviso")
                    Exit Sub
                End If

            Case "D" 'Eliminar

                eliminardatos()
                NuevoProd()

        End Select


    End Sub

    ''' <summary>
    ''' Licence type "3" shows the expiry dialog instead of deleting. Otherwise deletion is only
    ''' armed here, and it runs when EDITARPRODUCTO sees mode "D".
    ''' </summary>
    Private Sub eliminarProducto(sender As Object, e As EventArgs)

        'salimos directamente si el modelo de licencia no lo permite
        Dim TipoLic As String = ClasUtilidades.ObtenerTipoLic()

        If TipoLic = "3" Then
            Dim form_caducado As New Avisos.frmModCaducado(_conexion, empresa, usuario, [redim], Password)
            Dim resul As DialogResult = form_caducado.ShowDialog
        Else

            ModoCambios()
            movdesdeSQL = "D"
            lblMensajeEliminar.Visible = True

        End If


    End Sub

    ''' <summary>
    ''' Returns False at the first failure, showing a message and focusing the offending control.
    ''' When VeriFactu is active and consented, the tax rate is checked for being current; after
    ''' that, code, name, price, tax and section are required in that order.
    ''' </summary>
    Private Function compCamposRequeridos() As Boolean
        If txtImpuesto.Text.Length > 0 Then
            If ClsProducto.TieneActivadoVeriFactu(ClaseLocal) AndAlso ClsProducto.ExisteConsentimientoVeriFactu(ClaseLocal) Then
                Dim CnxVerifactu As FacturacionElectronicaPV.ConexionNet = New FacturacionElectronicaPV.ConexionNet(ClaseLocal._conexion)
                If Not ComprobarImpuesto(CnxVerifactu, CDbl(txtImpuesto.Text), False) Then
                    MsgBox("El impuesto " & txtImpuesto.Text & " está obsoleto/en desuso. Mire los impuestos vigentes en Productos / Impuestos", MsgBoxStyle.Information, "Aviso")
                    txtImpuesto.Focus()
                    Return False
                End If
            End If
        End If
        If txtcodigo.Text.Length > 0 Then
            If txtnombre.Text.Length > 0 Then
                If txtPrecio.Text.Length > 0 Then
                    If txtImpuesto.Text.Length > 0 Then
                        If cbSeccion.SelectedIndex > -1 Then
                            Return True
                        Else
                            MsgBox("Tiene que seleccionar la sección", MsgBoxStyle.Information, "Aviso")
                            cbSeccion.Focus()
                            Return False
                        End If
                    Else
                        MsgBox("Tiene que especificar el impuesto", MsgBoxStyle.Information, "Aviso")
                        txtImpuesto.Focus()
                        Return False
                    End If
                Else
                    MsgBox("Tiene que especificar el Precio", MsgBoxStyle.Information, "Aviso")
                    txtPrecio.Focus()
                    Return False
                End If

            Else
                Dim res As MsgBoxResult = MsgBox("Tiene que especificar el nombre", MsgBoxStyle.Information, "Aviso")
                txtnombre.Focus()
                Return False

            End If
        Else
            Dim res As MsgBoxResult = MsgBox("Tiene que especificar el código", MsgBoxStyle.Information, "Aviso")
            txtcodigo.Focus()
            Return False
        End If

    End Function
    ''' <summary>
    ''' Builds "COLUMN = 'value'," pairs, doubling single quotes in free text. For example, price
    ''' "10" with empty cost and margin gives PVP = '10', COSTE = '0', MARGEN = '10'. It returns
    ''' True whenever validation passed, after saving ingredients and repositioning the grid.
    ''' </summary>
    Function guardar_datos() As Boolean
        Dim cadenasql As String = ""
        Dim realizado As Boolean = False

        If compCamposRequeridos() = True Then
            cadenasql = cadenasql & "Id_Pestnet ='" & Id_pestnet & "',"
            cadenasql = cadenasql & "CODIGO ='" & txtcodigo.Text.Replace("'", "''") & "',"
            cadenasql = cadenasql & "NOMBRE ='" & txtnombre.Text.Replace("'", "''") & "',"
            cadenasql = cadenasql & "FAMILIA ='" & cbSeccion.SelectedValue & "',"
            cadenasql = cadenasql & "SUBFAMILIA = 0,"
            Dim Coste As Double = 0
            Dim Precio As Double = 0
            If txtPrecio.Text.Length > 0 Then Precio = CDbl(txtPrecio.Text)
            cadenasql = cadenasql & "PVP = '" & Precio & "',"
            If txtCoste.Text.Length > 0 Then Coste = CDbl(txtCoste.Text)
            cadenasql = cadenasql & "COSTE = '" & Coste & "',"
            If txtmargen.Text.Length > 0 Then
                cadenasql = cadenasql & "MARGEN = '" & CDbl(txtmargen.Text) & "',"
            Else
                cadenasql = cadenasql & "MARGEN = '" & (Precio - Coste) & "',"
            End If
            ' IIf evaluates both branches, and CDbl here is safe only because validation has
            ' already required a non-empty tax.
            cadenasql = cadenasql & "IVA = '" & IIf(txtImpuesto.Text.Length > 0, CDbl(txtImpuesto.Text), 0) & "',"
            If txtSegundoImpuesto.Text.Length > 0 Then
                cadenasql = cadenasql & "SEGUNDO_IMPUESTO = '" & CDbl(txtSegundoImpuesto.Text) & "',"
            Else
                cadenasql = cadenasql & "SEGUNDO_IMPUESTO = Null,"
            End If
            ' Val turns an empty or non-numeric field into 0.
            cadenasql = cadenasql & "STOCKMINIMO = '" & CDbl(Val(txtStockMinimo.Text)) & "',"
            cadenasql = cadenasql & "TIPOPROD ='" & 2 & "',"
            If chMostrarEnCaja.Checked = True Then
                ' Checked is stored as -1, the Visual Basic value of True, and unchecked as 0.
                cadenasql = cadenasql & "MOSTRARENCAJA = '" & -1 & "',"
            Else
                cadenasql = cadenasql & "MOSTRARENCAJA = '" & 0 & "',"
            End If

            cadenasql = cadenasql & "PosicionBoton ='" & lblPos.Text & "',"

            ' The Tag holds the ARGB integer text set by the colour picker.
            cadenasql = cadenasql & "COLOR = '" & picImagen.Tag & "',"
            cadenasql = cadenasql & ""
            ' Sale mode falls back to units when neither option is checked.
            If optUnidades.Checked = True Then
                cadenasql = cadenasql & "OpcionVenta = 'U',"
            ElseIf optPeso.Checked = True Then
                cadenasql = cadenasql & "OpcionVenta = 'P',"
            Else
                cadenasql = cadenasql & "OpcionVenta = 'U',"
            End If
            ' UNIDADES is written only under theme "14"; otherwise an update leaves the column as
            ' it is.
            If TEMA = "14" Then
                If cmbUnidad.SelectedIndex = -1 Then
                    cadenasql = cadenasql & "UNIDADES=Null,"
                Else
                    cadenasql = cadenasql & "UNIDADES ='" & cmbUnidad.Text.Replace("'", "''") & "',"
                End If
            End If


            ' FAlta is added only on insert, so edits keep the original date. Updates are filtered
            ' by this product's id and, when consultation is restricted, by the connected user.
            If movdesdeSQL = "I" Then
                cadenasql = cadenasql & ""
                cadenasql = cadenasql & "FAlta = '" & Date.Now.ToShortDateString & "',"
                ClaseLocal.Insert_BD_Local("PRODUCTO_TIENDA", cadenasql, empresa_codigo, restringirConsul, "")
            ElseIf movdesdeSQL = "E" Then

                ClaseLocal.Update_BD_Local("PRODUCTO_TIENDA", cadenasql, empresa_codigo, restringirConsul, "TEMPORAL_ID_PRODELAB=" & Id_pestnet & IIf(restringirConsul, " AND ID_USUARIO='" & Id_usuario & "'", ""), True, 3, "", "", Id_empresa)

            End If
            ' Ingredients are saved after the product row, then the grid is reloaded and moved
            ' back to this product before the form is redrawn.
            GuardarIngredientes()
            ClsProducto.cargarGridProductosElaboradosPanaderia(_conexion, grid_Productos, grid_ds)
            ClsProducto.BuscarEnGrid(Id_pestnet, "", "TEMPORAL_ID_PRODELAB", "", grid_Productos)
            MostrarProducto()
            realizado = True


        End If

        Return realizado
    End Function

    ''' <summary>
    ''' Soft-deletes the product by setting BORRADO to -1, removes its component lines outright,
    ''' then reloads the grid and display.
    ''' </summary>
    Private Sub eliminardatos()
        Dim cadenasql As String = "BORRADO ='" & -1 & "',"
        ClaseLocal.Update_BD_Local("PRODUCTO_TIENDA", cadenasql, empresa_codigo, restringirConsul, "TEMPORAL_ID_PRODELAB=" & Id_pestnet, True, "", "", "", Id_empresa)
        ClaseLocal.Delete_BD_Local("LINEAS_COMPONENTES_PRODUCTO", empresa_codigo, restringirConsul, "TEMPORAL_ID_PRODELAB=" & Id_pestnet)

        ClsProducto.cargarGridProductosElaboradosPanaderia(_conexion, grid_Productos, grid_ds)
        MostrarProducto()

    End Sub

    ''' <summary>
    ''' When caducado reports False, the expiry dialog is shown and the form closes.
    ''' </summary>
    Private Sub frm_ProdElaborado_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If Not caducado() Then
            Dim form_caducado As New Avisos.frmModCaducado(_conexion, empresa, usuario, [redim], Password)
            Dim resul As DialogResult = form_caducado.ShowDialog
            frmIntroducirImagen = Nothing
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' Licence type 3 skips the date check and counts as valid here; every other type is delegated
    ''' to ComprobarFechas. The string is compared with the number 3 through implicit conversion.
    ''' </summary>
    Private Function caducado() As Boolean
        Dim strCaducado As String = ClasUtilidades.ObtenerTipoLic()
        Dim bRetorno As Boolean

        bRetorno = True

        If strCaducado = 3 Then

        Else
            bRetorno = ClasUtilidades.ComprobarFechas(strCaducado)
        End If

        Return bRetorno
    End Function
    ''' <summary>
    ''' Routes the button to the colour picker with the image box as the control to recolour.
    ''' </summary>
    Private Sub cmdIntroducirImagen_Click_1(sender As Object, e As EventArgs)
        cdmIntroducirColor(picImagen, e)

    End Sub

    ''' <summary>
    ''' Stores the chosen colour as the decimal text of its ARGB integer; for example, opaque red
    ''' becomes "-65536". The same text is written to both the image box Tag and the sender, and the
    ''' sender and the sample label are recoloured. Change mode is entered under the same permission
    ''' flags as the other edit handlers.
    ''' </summary>
    Private Sub cdmIntroducirColor(sender As Object, e As EventArgs)
        Using CodigoDeColor As New ColorDialog
        Dim CodigoHexadecimal As String


        If CodigoDeColor.ShowDialog() = DialogResult.OK Then
            CodigoHexadecimal = CodigoDeColor.Color.ToArgb.ToString

            If CodigoHexadecimal.Length > 0 Then
                picImagen.Tag = CodigoHexadecimal
                sender.Tag = CodigoHexadecimal
                sender.BackColor = CodigoDeColor.Color
                Me.lblEjemploColor.BackColor = CodigoDeColor.Color
                If cambios = True Then
                    If restringirModif = True Then


                        ModoCambios()
                    End If
                End If
            End If
        End If
        End Using
    End Sub

    ''' <summary>
    ''' Changing the unit enters change mode only when both permission flags are True.
    ''' </summary>
    Private Sub cmbUnidad_SelectedIndexChanged(sender As Object, e As EventArgs)
        If cambios = True Then
            If restringirModif = True Then
                ModoCambios()
            End If
        End If
    End Sub
End Class
