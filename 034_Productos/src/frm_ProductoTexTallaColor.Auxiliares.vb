' Supports the product form for sizes and colours. It keeps an in-memory list,
' objetosTemporalcero, with one entry per size/colour combination, and offers routines that fill
' it from the touch-panel lists, set or test one field across every entry, and remove entries by
' size or colour id. The rest of the members handle text box focus colouring and numeric key
' filtering, showing and hiding the form's frames, and blinking the button of the current step. It
' also looks up barcodes in the Producto and Producto_t_c tables and checks the licence once the
' form is shown, closing the form if that check fails.
Imports Utilidades

Partial Public Class frm_ProductoTexTallaColor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Assigns one value to the named field of every entry in the temporary list. The name is
    ''' compared after UCase, so "precio" and "PRECIO" both set costesinIva. Any other name leaves
    ''' the entries unchanged. Valor is a String, so it is converted implicitly when it is assigned
    ''' to each property.
    ''' </summary>
    Sub ModificarCampoTodosTallasYColoresTemporal(campo As String, Valor As String)
        'modifica un campo en todos los TC (tallas y colores)
        For Each p In objetosTemporalcero
            Select Case UCase(campo)
                Case "PRECIO"
                    p.costesinIva = Valor
                Case "IVA"
                    p.Iva = Valor
                Case "COSTE"
                    p.coste = Valor
                Case "PUC"
                    p.PUC = Valor
                Case "STOCK"
                    p.stock = Valor
            End Select
        Next
    End Sub


    ''' <summary>
    ''' Comprueba si el campo esta vacio en todos TC.
    ''' </summary>
    ''' <param name="campo">campo a comprobar</param>
    ''' <returns>True, si no hay ningun campo con valor mayor que 0</returns>
    Function CampoVacio_TC_Temporal(campo As String) As Boolean
        ' vale is declared once, outside the loop, and STOCK has no case here. For "STOCK" or an
        ' unknown name vale stays 0, so the result stays True. An empty list also returns True.
        Dim vale As Double
        CampoVacio_TC_Temporal = True
        For Each p In objetosTemporalcero
            Select Case UCase(campo)
                Case "PRECIO"
                    vale = p.costesinIva
                Case "IVA"
                    vale = p.Iva
                Case "COSTE"
                    vale = p.coste
                Case "PUC"
                    vale = p.PUC
            End Select
            ' Only a strictly positive value counts as filled, so zero and negative values both
            ' count as empty. For coste values 0, 0 and 5, the third entry sets False and ends the
            ' loop.
            If vale > 0 Then
                CampoVacio_TC_Temporal = False
                Exit For
            End If
        Next
    End Function


    ''' <summary>
    ''' Paints the box in the focus colour and selects its text; the text itself is not changed. The
    ''' cast requires sender to be a TextBox.
    ''' </summary>
    Private Sub BoxAMayusculas(sender As Object, e As System.EventArgs)
        sender.BackColor = objColores.ObtenerColor_Foco
        Dim caja As TextBox = sender
        caja.SelectAll()
    End Sub

    ''' <summary>
    ''' Pairs with BoxAMayusculas by restoring the normal text box colour when focus leaves.
    ''' </summary>
    Private Sub BoxPerderFoco(sender As Object, e As System.EventArgs)
        sender.BackColor = objColores.ObtenercolorTextBox
    End Sub


    ''' <summary>
    ''' In the price box, Enter (character 13) runs the accept button's click handler instead of
    ''' being filtered. Every other key, and every key in the other boxes, is replaced by what
    ''' textoNumerico returns for numDecimales decimals.
    ''' </summary>
    Private Sub NumeroMaArch(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        'Para precio - iva - puc
        Dim f As New Utilidades.Comprobaciones
        If sender.Equals(txtPrecioTC) Then
            If Asc(e.KeyChar) = 13 Then
                cmdAceptarPrecio_Click(cmdAceptarPrecio, e)
            Else
                e.KeyChar = f.textoNumerico(e.KeyChar, sender, numDecimales)
            End If
        Else
            e.KeyChar = f.textoNumerico(e.KeyChar, sender, numDecimales)
        End If
    End Sub

    ''' <summary>
    ''' Only Enter reacts here, by running the same accept handler; all other keys pass through
    ''' unchanged.
    ''' </summary>
    Private Sub txtCodBarrasTC_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        If sender.Equals(txtCodBarrasTC) Then
            If Asc(e.KeyChar) = 13 Then
                cmdAceptarPrecio_Click(cmdAceptarPrecio, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the same numeric filter but allows zero decimals, for whole-number fields.
    ''' </summary>
    Private Sub NumeroSinArch2(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        'Para stock - stock minimo - codigos de barras
        Dim f As New Utilidades.Comprobaciones
        e.KeyChar = f.textoNumerico(e.KeyChar, sender, 0)
    End Sub




    ''' <summary>
    ''' Copies every entry whose IDTalla differs from longin into a new list and then replaces the
    ''' field with it, which drops all combinations of that size. Code still holding the old list
    ''' keeps seeing the old contents.
    ''' </summary>
    Private Sub BorrarTodoslosTallasyColoresTemporal(longin As Long)
        Dim txrtcAux As New List(Of objetoTemporalCero)
        For Each obj In objetosTemporalcero
            If obj.IDTalla <> longin Then
                txrtcAux.Add(obj)
            End If
        Next
        objetosTemporalcero = txrtcAux
    End Sub


    ''' <summary>
    ''' Works like BorrarTodoslosTallasyColoresTemporal but filters on IDColor, which drops every
    ''' combination of one colour.
    ''' </summary>
    Private Sub ColoresTemporal(longin As Long)
        Dim txrtcAux As New List(Of objetoTemporalCero)
        For Each obj In objetosTemporalcero
            If obj.IDColor <> longin Then
                txrtcAux.Add(obj)
            End If
        Next
        objetosTemporalcero = txrtcAux
    End Sub


    ''' <summary>
    ''' Hides the price frame and, if it is visible, the product TC frame. It then brings back
    ''' Panel1 and the button frame. btDatosProducto_Click also calls it directly, passing Nothing.
    ''' </summary>
    Private Sub btCerrarPrecios_Click(sender As Object, e As System.EventArgs)
        If frProductoTC.Visible Then frProductoTC.Visible = False
        frPrecios.Visible = False
        Panel1.Visible = True
        If Not fr_botones.Visible Then fr_botones.Visible = True
    End Sub

    Private Sub btCerrarTallas_Click(sender As Object, e As System.EventArgs)
        frTallas.Visible = False
        Panel1.Visible = True
    End Sub

    Private Sub btCerrarColores_Click(sender As Object, e As System.EventArgs)
        frColores.Visible = False
        Panel1.Visible = True
    End Sub


    ''' <summary>
    ''' A partir de un objeto de panel tactil crea una listra de objetos para meterlo en la lista temporal de TC
    ''' </summary>
    Private Sub CopiarTallaColorenObjTemporal(longin As Long)
        ' For the size longin, appends one zeroed entry for each colour in lstPa_ColorTC. Nothing
        ' checks for an existing entry, so calling it twice for the same size adds duplicates.
        Dim p As PanelTactil.ObjetoPanel
        Dim objetoTc As objetoTemporalCero
        For Each p In lstPa_ColorTC
            objetoTc = New objetoTemporalCero
            objetoTc.DescColor = ""
            ' The colour is passed as the first argument, so the code reads colour then size;
            ' colour 3 with size 12 gives "0312". CopiarColorTallaenObjTemporal uses the same
            ' order.
            objetoTc.CodigoTC = darcodigoHijo(p.Valor.ToString, longin.ToString)
            objetoTc.IDProducto = IDProducto
            objetoTc.IDTalla = longin
            objetoTc.coste = 0
            objetoTc.PUC = 0
            objetoTc.IDMarca = cbMarca.SelectedValue
            objetoTc.stock = 0
            objetoTc.costesinIva = 0
            objetoTc.Iva = 0
            objetoTc.IDColor = p.Valor
            objetosTemporalcero.Add(objetoTc)
        Next

    End Sub



    ''' <summary>
    ''' Mirrors CopiarTallaColorenObjTemporal for the colour longin, appending one zeroed entry for
    ''' each size in lstPa_TallaTC. Duplicates are not checked here either.
    ''' </summary>
    Private Sub CopiarColorTallaenObjTemporal(longin As Long)
        Dim p As PanelTactil.ObjetoPanel
        Dim objetoTc As objetoTemporalCero
        For Each p In lstPa_TallaTC
            objetoTc = New objetoTemporalCero
            objetoTc.DescColor = ""
            objetoTc.CodigoTC = darcodigoHijo(longin.ToString, p.Valor.ToString)
            objetoTc.IDProducto = IDProducto
            objetoTc.IDTalla = p.Valor
            objetoTc.coste = 0
            objetoTc.PUC = 0
            objetoTc.IDMarca = cbMarca.SelectedValue
            objetoTc.stock = 0
            objetoTc.costesinIva = 0
            objetoTc.Iva = 0
            objetoTc.IDColor = longin
            objetosTemporalcero.Add(objetoTc)

        Next

    End Sub

    ''' <summary>
    ''' Joins the two parts, adding a leading "0" only to a part whose trimmed length is 1. Longer
    ''' parts are appended as they are, so "7" and "15" give "0715", while "123" and "4" give
    ''' "12304". An empty part adds nothing.
    ''' </summary>
    Public Function darcodigoHijo(ByVal codTalla As String, ByVal codColor As String) As String
        Dim resul As String = ""
        If Len(Trim(codTalla)) = 1 Then
            resul = resul & "0" & codTalla
        Else
            resul = resul & codTalla
        End If
        If Len(Trim(codColor)) = 1 Then
            resul = resul & "0" & codColor
        Else
            resul = resul & codColor
        End If
        Return resul
    End Function


    ''' <returns>True o False si existe o no el codigo y devuelve nombre , talla,color del producto dado el codigo</returns>
    Public Function comprobarCodBarrasTC(ByVal codigo As String, ByRef nombre As String,
                                         ByRef talla As String, ByRef color As String) As Boolean
        ' Runs up to three lookups in order and stops at the first row found. The first searches
        ' Producto by barcode or code and sets only nombre. The second searches pt_c_codbarras and
        ' clears talla and color. An empty codigo returns False without querying and leaves the
        ' ByRef values untouched. Single quotes are doubled before each value is concatenated.
        Dim existe As Boolean = False
        If codigo <> "" Then
            Dim dr As DataTableReader
            'sacar del padre
            dr = conexionBD.ConsultaBD_DataTableReader("SELECT Producto.p_Nombre,Producto.p_CodBarra from Producto WHERE Producto.p_CodBarra='" & Replace(codigo, "'", "''") &
                                                       "' OR Producto.p_Codigo='" & Replace(codigo, "'", "''") & "'")
            If dr.Read Then
                nombre = dr.Item("p_Nombre")
                existe = True
            Else

                dr = conexionBD.ConsultaBD_DataTableReader("SELECT Producto_t_c.p_Nombre,Producto_t_c.pt_c_codbarras	from Producto_t_c WHERE Producto_t_c.pt_c_codbarras='" & Replace(codigo, "'", "''") & "'")
                If dr.Read Then
                    nombre = dr.Item("p_Nombre")
                    talla = ""
                    color = ""
                    existe = True
                Else

                    ' talla and color still hold the caller's values here, because the second
                    ' lookup assigns them only when it finds a row. A row is matched only if its
                    ' size or colour differs from that pair.
                    dr = conexionBD.ConsultaBD_DataTableReader("SELECT Producto_t_c.t_c_Nombre,Producto_t_c.t_c_Talla,Producto_t_c.t_c_Color " &
                                                                 "from Producto_t_c WHERE (Producto_t_c.t_c_CodBarra='" & Replace(codigo, "'", "''") &
                                                                  "' AND (Producto_t_c.t_c_Talla<>'" & Replace(talla, "'", "''") &
                                                                 "' OR Producto_t_c.t_c_Color<>'" & Replace(color, "'", "''") & "'))")

                    If dr.Read Then
                        nombre = dr.Item("t_c_Nombre")
                        talla = dr.Item("t_c_Talla")
                        color = dr.Item("t_c_Color")
                        existe = True
                    End If


                End If
            End If
        End If
        Return existe
    End Function

    Private Sub frm_ProductoTexTallaColor_ControlRemoved(sender As Object, e As System.Windows.Forms.ControlEventArgs)

    End Sub


    Private Sub cmdConfRegional_Click(sender As Object, e As System.EventArgs)
        ' Opens the regional settings form without blocking, passing it the same connections,
        ' company name and logo.
        Dim frm As New ConfRegional.frm_Principal(conConta, conDatos, nomEmpresa, gRedimensionar, logo)
        frm.Show()
    End Sub

    'comprobar licencia al mostrar el formulario
    Private Sub frm_ProductoTexTallaColor_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' When the licence check fails, shows the expiry notice modally, clears the shared form
        ' reference and closes this form.
        If Not ComprobarLicencia() Then
            Dim ff As New Avisos.frmModCaducado(conConta, conDatos,
                                         nomEmpresa, gRedimensionar, logo)
            ff.ShowDialog()
            frm_ProductoTexTallaColor_sin = Nothing
            Me.Close()
        End If
    End Sub

    Private Function ComprobarLicencia() As Boolean
        Dim tipo As String = objLicencia.ObtenerTipoLic()
        Dim valida As Boolean = True
        ' tipo is a String compared with the number 3 through implicit conversion. Type 3 skips
        ' the date check and always counts as valid; every other type goes through
        ' ComprobarFechas.
        If tipo <> 3 Then
            valida = objLicencia.ComprobarFechas(CInt(tipo))
        End If
        Return valida
    End Function


    Private Function DarNombreProducto(IDProducto As String) As String
        Dim nombre As String = ""
        ' Val turns the id into a number before it is concatenated, so "12abc" queries code 12 and
        ' text with no leading digits queries 0. A missing row or a null name returns "".
        Dim dr As DataTableReader = conexionBD.ConsultaBD_DataTableReader("SELECT p_Nombre FROM Producto WHERE p_Codigo=" & Val(IDProducto))
        If dr.Read Then nombre = IIf(IsDBNull(dr.Item("p_Nombre")), "", dr.Item("p_Nombre"))
        Return nombre
    End Function

    Private Function DarNombreProductoTC(IDProducto As String) As String
        Dim nombre As String = ""
        ' Same lookup as DarNombreProducto, against Producto_t_c by pt_c_Codigo.
        Dim dr As DataTableReader = conexionBD.ConsultaBD_DataTableReader("SELECT p_Nombre FROM Producto_t_c WHERE pt_c_Codigo=" & Val(IDProducto))
        If dr.Read Then nombre = IIf(IsDBNull(dr.Item("p_Nombre")), "", dr.Item("p_Nombre"))
        Return nombre
    End Function


    Private Sub ControlCambiado(sender As Object, e As System.EventArgs)
        ' Changes are flagged only while in edit mode and while ImagenValida is true.
        If modoEdicion Then
            If ImagenValida Then
                ModoCambios()
            End If
        End If
    End Sub


    'parpadeo del boton del paso actual
    Private Sub tmrPasos_Tick(sender As Object, e As System.EventArgs)
        ' Each tick swaps the current step's button between the base colour taken from cmd_Salir
        ' and the focus colour, which makes it blink. Only steps 1 to 4 map to buttons; any other
        ' value does nothing.
        Dim boton As Button = Nothing
        Select Case pasoActual
            Case 1
                boton = btDatosProducto
            Case 2
                boton = btcolores
            Case 3
                boton = btTallas
            Case 4
                boton = btPrecios
        End Select
        If boton IsNot Nothing Then
            If boton.BackColor = cmd_Salir.BackColor Then
                boton.BackColor = objColores.ObtenerColor_Foco
            Else
                boton.BackColor = cmd_Salir.BackColor
            End If
        End If
    End Sub

    Private Sub ResaltarPaso(paso As Integer)
        ' Works only while the step frame is visible. It stops the timer and resets all four
        ' buttons to the base colour, so the previously blinking button does not stay highlighted.
        ' It then sets the step and restarts the timer.
        If fm_boton.Visible Then
            tmrPasos.Enabled = False
            btDatosProducto.BackColor = cmd_Salir.BackColor
            btcolores.BackColor = cmd_Salir.BackColor
            btTallas.BackColor = cmd_Salir.BackColor
            btPrecios.BackColor = cmd_Salir.BackColor
            pasoActual = paso
            tmrPasos.Enabled = True
        End If
    End Sub


    Private Sub btDatosProducto_Click(sender As Object, e As System.EventArgs)
        ' While the step frame is visible, switching to the product data is refused and focus
        ' returns to the name box.
        If Not fm_boton.Visible Then
            frColores.Visible = False
            frTallas.Visible = False
            btCerrarPrecios_Click(btCerrarPrecios, Nothing)
            Panel1.Visible = True
        Else
            MsgBox("Termine primero los pasos indicados antes de continuar.", MsgBoxStyle.Information, "Aviso")
            txtnombre.Focus()
        End If
    End Sub


    Private Sub grid_Codigos_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs)
        Dim pos As Point
        If grid_Codigos.RowCount > 0 Then
            ' Places the dialog over fr_NuevoCodigo_2 by adding the form and frame offsets, plus a
            ' fixed 23 pixels vertically. It is sized to that frame.
            pos.Y = Me.Top + fr_NuevoCodigo.Top + fr_NuevoCodigo_2.Top + 23
            pos.X = Me.Left + fr_NuevoCodigo.Left + fr_NuevoCodigo_2.Left
            Dim tam As Size = fr_NuevoCodigo_2.Size
            Dim frm As New frmEliminarCBarras(conConta, pos, tam, usuario, objColores, CStr(grid_Codigos.CurrentRow.Cells("CodBarras").Value))
            If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' After confirmation, the selected barcode is removed through objPrincipal, which
                ' receives the grid and the lists of new and deleted codes.
                objPrincipal.EliminarCodigoBarras(conexionBD, conConta, CStr(grid_Codigos.CurrentRow.Cells("CodBarras").Value), IDProducto,
                                                  grid_Codigos, codigosNuevos, codigosBorrados)
            End If
        End If
    End Sub


    Private Sub txtPrecioTc_leave(sender As Object, e As System.EventArgs)
        ' The margin is price minus cost with two decimals, computed only when both boxes have
        ' text. Price 12.5 and cost 8 give "4.50", through implicit numeric conversion of the
        ' strings.
        If Not txtCosteTC.Text = "" And Not txtPrecioTC.Text = "" Then
            txtmargen.Text = FormatNumber(txtPrecioTC.Text - txtCosteTC.Text, 2)
        End If
    End Sub

    Private Sub lstTallas_SelectedIndexChanged(sender As Object, e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Clearing the shared reference here also covers the path where the licence check closes the
    ''' form.
    ''' </summary>
    Private Sub frm_ProductoTexTallaColor_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Cierre formulario
        frm_ProductoTexTallaColor_sin = Nothing
    End Sub


    Private Sub picImagen_DoubleClick(sender As Object, e As System.EventArgs)
        ' Under the same edit-mode and ImagenValida conditions as ControlCambiado, a double click
        ' removes the image, empties its Tag and flags the change.
        If modoEdicion Then
            If ImagenValida Then
                picImagen.Image = Nothing
                picImagen.Tag = ""
                ModoCambios()
            End If
        End If
    End Sub


End Class
