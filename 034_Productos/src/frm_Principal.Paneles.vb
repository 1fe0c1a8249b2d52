' Drives the product form's side panels and small editing aids: soft deletion of the current
' product, search and recovery dialogs, touch panels that filter the product grid by brand or
' section, keystroke filters for numeric fields, and the overlay for adding barcodes. Each search,
' recovery or deletion step reloads or refilters grid_Productos and then calls MostrarProducto, so
' the detail fields follow the selected row. Many control events share one guard: ModoCambios runs
' only when both PrimeraCargaForm and modEditNuevo are true. The brand and section panels each put
' an "all" entry first, whose Nothing value the click handlers turn into the "nulo" filter.
Imports System.Data.OleDb
Imports Utilidades
Imports System.Runtime.InteropServices
Imports PanelTactil
Imports Utilidades.ConexionBD
Imports VB = Microsoft.VisualBasic
Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

    Private Sub Borrar_BD_Local()
        Dim sql As String
        ' Marks the product as deleted instead of removing the row; -1 is the Access/OLE DB value
        ' for True, so the row keeps its id and can be brought back later through the recovery
        ' dialog.
        sql = "update productos set Borrado = " & -1 & " where idProductos = " & id & ";"
        BD.Update_BD_Local("productos", sql, tablasHEPickeadas, servidorPickeado, "Borrado = True as p where p.idProductos = " & id,
                        True, "p", "", "", conexionPickeada)
        ' Runs after the update so the record already carries Borrado = True before the delete
        ' step filters on it for this id.
        BD.Delete_BD_Local("Borrado = True", tablasHEPickeadas, servidorPickeado, "where p.idProductos = " & id)

        'actuaizar el grid 
        objPrincp.cargarGridProductos(cn, grid_Productos, miConfiguracion, False, True, False, False, False)
        MostrarProducto()

    End Sub

    ' ==================================================================================================
    ' Evento que salta cuando cambia la seccion o proveedor ya que estos comboboxs ahora estan enlazados
    ' ==================================================================================================
    Private Sub cbSeccion_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSeccion.SelectedIndexChanged, cmbCodImpCR.TextChanged, cmbCodTarifaImpuesto.TextChanged, cmbTipoProdCR.TextChanged, txtCodCabys.TextChanged
        ' Both flags must be true, so changes made while the form is still loading or outside
        ' edit/new mode never switch the form into the unsaved-changes state.
        If PrimeraCargaForm Then
            If modEditNuevo Then
                ModoCambios()
            End If

        End If

    End Sub

    Private Sub cbProveedor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbProveedor.SelectedIndexChanged
        If PrimeraCargaForm Then
            If modEditNuevo Then
                ModoCambios()
            End If
        End If
    End Sub

    Private Sub cmdBuscar_Click(sender As Object, e As EventArgs) Handles cmdBuscar.Click

        Dim b As Buscar.Productos
        Dim datos As String
        b = New Buscar.Productos
        datos = b.Buscar(cn)
        ' The search dialog returns the literal "nulo" when cancelled, otherwise "id;code", for
        ' example "15;ABC" gives idprod "15" and codprod "ABC".
        If datos <> "nulo" Then
            ' Any brand or section filter is cleared first so the found row is present in the grid
            ' before BuscarEnGrid tries to select it.
            objPrincp.Filtrar_DataGridView("nulo", "nulo", miConfiguracion, grid_Productos)

            Dim idprod = Split(datos, ";")(0)
            Dim codprod = Split(datos, ";")(1)

            objPrincp.BuscarEnGrid(idprod, codprod, "codigo", "producto", grid_Productos)

            MostrarProducto()
        End If

    End Sub

    Private Sub cmdRecuperar_Click(sender As Object, e As EventArgs) Handles cmdRecuperar.Click
        'Recuperar
        Dim licencia As String = miLicencia.ObtenerTipoLic()

        ' An expired licence only shows the warning dialog; the recovery dialog is never opened in
        ' that case.
        If licencia = "Caducado" Then
            Dim frmCad As New Avisos.frmModCaducado(ConectorP, Titulo, txtInfo, redimensionar, MensajeError)
            Dim res As DialogResult = frmCad.ShowDialog
        Else


            Dim b As Recuperar.Productos
            b = New Recuperar.Productos
            Dim datos As String = b.Recuperar(cn)
            If datos <> "nulo" Then
                'recargar grid
                objPrincp.cargarGridProductos(cn, grid_Productos, miConfiguracion, False, True, False, False, False)
                Dim idprod = Split(datos, ";")(0)
                Dim codprod = Split(datos, ";")(1)
                Dim pos As Boolean = objPrincp.BuscarEnGrid(idprod, codprod, "codigo", "producto", grid_Productos)
                MostrarProducto()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filtrar productos por marca (proveedor)
    ''' </summary>
    Private Sub CargarMarcas()
        ' itemP counts every panel added, including the leading "all" entry, and picks the
        ' fallback colour by itemP Mod 4.
        Dim itemP As Integer = 0


        Dim l = New List(Of Object)

        ' Only non-deleted suppliers flagged as brands are listed, ordered by name, so panel order
        ' follows the query order.
        Dim dr As DataTableReader = BD.ConsultaBD_DataTableReader("Select * from Proveedores where Marca = true and borrado = false order by Nombre")



        objpanel_Prov = New ObjetoPanel()
        Dim color_pos As Integer = itemP Mod 4


        objpanel_Prov.VisibleLabel = False

        objpanel_Prov.ColorBoton = ColorSeleccionadoTemaItemPanel(color_pos)
        objpanel_Prov.AlineacionTextoLabel = ContentAlignment.MiddleCenter
        objpanel_Prov.ColorLetraLabel = lblTitulo.ForeColor
        objpanel_Prov.ColorMarcoBoton = ColorMarcoBotonPanel
        objpanel_Prov.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage
        objpanel_Prov.FuenteTextoBoton = New Font("Century Gothic", 12, FontStyle.Bold)
        objpanel_Prov.TextoBoton = "Todos los proveedores"
        objpanel_Prov.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right

        ' A Nothing value marks this as the "all suppliers" entry; objpanelProv_ClickBoton turns
        ' it into the "nulo" filter.
        objpanel_Prov.Valor = Nothing


        AddHandler objpanel_Prov.ClickBoton, AddressOf objpanelProv_ClickBoton


        l.Add(objpanel_Prov)

        itemP += 1

        ' After the loop objpanel_Prov holds only the last panel built; every panel sits in list l
        ' and is wired to the same click handler.
        While dr.Read()

            objpanel_Prov = New ObjetoPanel()

            objpanel_Prov.VisibleLabel = False


            If dr.Item("color").ToString.Length > 0 Then
                ' A stored colour is used with its alpha forced to 255 so the button is always
                ' opaque; without one the theme colour cycles, e.g. the third supplier (itemP = 3)
                ' gets Beige.
                objpanel_Prov.ColorBoton = Color.FromArgb(255, Color.FromArgb(dr.Item("color")))
            Else
                color_pos = itemP Mod 4
                objpanel_Prov.ColorBoton = ColorSeleccionadoTemaItemPanel(color_pos)
            End If
            objpanel_Prov.AlineacionTextoLabel = ContentAlignment.MiddleCenter
            objpanel_Prov.ColorLetraLabel = lblTitulo.ForeColor
            objpanel_Prov.ColorMarcoBoton = ColorMarcoBotonPanel
            objpanel_Prov.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage
            objpanel_Prov.FuenteTextoBoton = New Font("Century Gothic", 12, FontStyle.Bold)
            objpanel_Prov.TextoBoton = dr.Item("Nombre")
            objpanel_Prov.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right

            ' The whole record is wrapped in the panel's Valor so the click handler can read the
            ' id and name without another query.
            Dim a As New TipoPanelProveedor(dr.Item("idProductos").ToString, dr.Item("Nombre").ToString, dr.Item("Telefono").ToString,
                                         dr.Item("Observaciones").ToString, dr.Item("RutaImg").ToString)
            objpanel_Prov.Valor = a


            AddHandler objpanel_Prov.ClickBoton, AddressOf objpanelProv_ClickBoton

            l.Add(objpanel_Prov)

            itemP += 1


        End While

        ' The panel is filled only once all items are built, in the same order as the list.
        panelProveedores.MostrarLista(l)



    End Sub
    ''' <summary>
    ''' Filtrar productos por Seccion
    ''' </summary>
    Private Sub CargarSecciones()
        Dim itemP As Integer = 0


        Dim l = New List(Of Object)

        ' Sections are loaded like brands: an "all" entry first, then non-deleted sections by
        ' name, with the same colour fallback.
        Dim dr As DataTableReader = BD.ConsultaBD_DataTableReader("Select * from Seccion where borrado = false order by Nombre")


        objpanel_Secc = New ObjetoPanel()
        Dim color_pos As Integer = itemP Mod 4


        objpanel_Secc.VisibleLabel = False

        objpanel_Secc.ColorBoton = ColorSeleccionadoTemaItemPanel(color_pos)
        objpanel_Secc.AlineacionTextoLabel = ContentAlignment.MiddleCenter
        objpanel_Secc.ColorLetraLabel = lblTitulo.ForeColor
        objpanel_Secc.ColorMarcoBoton = ColorMarcoBotonPanel
        objpanel_Secc.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage
        objpanel_Secc.FuenteTextoBoton = New Font("Century Gothic", 12, FontStyle.Bold)
        objpanel_Secc.TextoBoton = "Todas las secciones"
        objpanel_Secc.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right

        ' Nothing here means "all sections"; objpanelSecc_ClickBoton maps it to "nulo".
        objpanel_Secc.Valor = Nothing

        AddHandler objpanel_Secc.ClickBoton, AddressOf objpanelSecc_ClickBoton


        l.Add(objpanel_Secc)

        itemP += 1


        While dr.Read()

            objpanel_Secc = New ObjetoPanel()

            objpanel_Secc.VisibleLabel = False


            If dr.Item("color").ToString.Length > 0 Then
                objpanel_Secc.ColorBoton = Color.FromArgb(255, Color.FromArgb(dr.Item("color")))
            Else
                color_pos = itemP Mod 4
                objpanel_Secc.ColorBoton = ColorSeleccionadoTemaItemPanel(color_pos)
            End If
            objpanel_Secc.AlineacionTextoLabel = ContentAlignment.MiddleCenter
            objpanel_Secc.ColorLetraLabel = lblTitulo.ForeColor
            objpanel_Secc.ColorMarcoBoton = ColorMarcoBotonPanel
            objpanel_Secc.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage
            objpanel_Secc.FuenteTextoBoton = New Font("Century Gothic", 12, FontStyle.Bold)
            objpanel_Secc.TextoBoton = dr.Item("Nombre")
            objpanel_Secc.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right

            Dim a As New TipoPanelSeccion(dr.Item("idProductos").ToString, dr.Item("Nombre").ToString, dr.Item("Telefono").ToString,
                                         dr.Item("Observaciones").ToString, dr.Item("RutaImg").ToString)
            objpanel_Secc.Valor = a


            AddHandler objpanel_Secc.ClickBoton, AddressOf objpanelSecc_ClickBoton

            l.Add(objpanel_Secc)

            itemP += 1


        End While

        ' Displays the finished list, with "Todas las secciones" always in the first position.
        panelSecciones.MostrarLista(l)


    End Sub


    Private Sub objpanelProv_ClickBoton(sender As Object, panel As Object)
        Dim o As New ObjetoPanel
        ' The panel argument is the clicked ObjetoPanel; its Valor decides whether one supplier or
        ' all of them are shown.
        o = panel
        Dim t As String
        If o.Valor Is Nothing Then
            t = "nulo"
            lblFiltro.Text = ""
        Else

            Dim v As TipoPanelProveedor = o.Valor
            t = v.id
            lblFiltro.Text = v.Nombre


        End If

        ' The supplier id goes in the second filter slot and the first slot gets "nulo"; lblFiltro
        ' shows the chosen name, or is emptied for "all".
        Dim valor As Integer = objPrincp.Filtrar_DataGridView("nulo", t, miConfiguracion, grid_Productos)


    End Sub
    Private Sub objpanelSecc_ClickBoton(sender As Object, panel As Object)
        Dim o As New ObjetoPanel
        o = panel
        Dim t As String
        If o.Valor Is Nothing Then
            t = "nulo"
            lblFiltro.Text = ""
        Else

            Dim v As TipoPanelSeccion = o.Valor
            t = v.id
            lblFiltro.Text = v.Nombre


        End If

        ' The section id goes in the first filter slot, mirroring the supplier handler, with
        ' "nulo" in the second.
        Dim valor As Integer = objPrincp.Filtrar_DataGridView(t, "nulo", miConfiguracion, grid_Productos)

    End Sub


    ''' <summary>
    ''' Devuelve un color segun la opcion elegida.
    ''' </summary>
    ''' <param name="opcion">Valor entre 0 y 3</param>
    ''' <returns></returns>
    Private Function ColorSeleccionadoTemaItemPanel(opcion) As Color

        ' Callers pass itemP Mod 4, so only 0 to 3 arrive here; any other value leaves the Select
        ' without a Return and the function yields the default Color value.
        Select Case (opcion)
            Case 0
                Return Color.Aquamarine
            Case 1
                Return Color.Khaki
            Case 2
                Return Color.Coral
            Case 3
                Return Color.Beige
            Case Else

        End Select


    End Function

    Private Sub txtSegundoImpuesto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPrecioXMedida.KeyPress, txtPrecio.KeyPress, txtCoste.KeyPress, txtmargen.KeyPress, txtImpuesto.KeyPress, txtSegundoImpuesto.KeyPress
        Dim helper As New Utilidades.Comprobaciones
        ' Each price, cost, margin and tax box shares this filter, which receives the sender and
        ' the configured decimal separator so the right separator is accepted.
        e.KeyChar = helper.textoNumerico(e.KeyChar, sender, separadorDecimal)
    End Sub

    Private Sub txtStockMinimo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtStockMinimo.KeyPress
        Dim helper As New Utilidades.Comprobaciones
        ' Minimum stock takes digits only, so no decimal separator is allowed here.
        e.KeyChar = helper.textoSoloNumeros(e.KeyChar)
    End Sub

    Private Sub txtPrecio_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub optV_CheckedChanged(sender As Object, e As EventArgs) Handles optV.CheckedChanged, optA.CheckedChanged, optI.CheckedChanged
        If PrimeraCargaForm Then
            If modEditNuevo Then
                ModoCambios()
            End If

        End If
    End Sub

    Private Sub lblPos_TextChanged(sender As Object, e As EventArgs) Handles lblPos.TextChanged
        If PrimeraCargaForm Then
            If modEditNuevo Then
                ModoCambios()
            End If
        End If

    End Sub

    Private Sub bt_botonSig_Click(sender As Object, e As EventArgs) Handles bt_botonSig.Click
        ' Val reads a blank or non-numeric label as 0, so the first press shows 1; changing lblPos
        ' raises lblPos_TextChanged, which can put the form into change mode.
        lblPos.Text = Val(lblPos.Text) + 1
        bt_botonAnt.Visible = True

    End Sub

    Private Sub bt_botonAnt_Click(sender As Object, e As EventArgs) Handles bt_botonAnt.Click
        lblPos.Text = Val(lblPos.Text) - 1
        ' The back button hides once the position drops below 1, e.g. going from 1 to 0.
        If Val(lblPos.Text) < 1 Then bt_botonAnt.Visible = False
    End Sub


    Private Sub optUnidades_CheckedChanged(sender As Object, e As EventArgs) Handles optUnidades.CheckedChanged, optPeso.CheckedChanged
        If PrimeraCargaForm Then
            If modEditNuevo Then
                ModoCambios()
            End If

        End If
    End Sub

    Private Sub chMostrarEnCaja_CheckedChanged(sender As Object, e As EventArgs) Handles chMostrarEnCaja.CheckedChanged
        If PrimeraCargaForm Then
            If modEditNuevo Then
                ModoCambios()
            End If

        End If
    End Sub


    Private Sub txtCodigoBarras_Click(sender As Object, e As EventArgs) Handles txtCodigoBarras.Click
        NuevoCodigo()
    End Sub

    Private Sub NuevoCodigo()
        ' The barcode overlay is placed using the offsets of frHijo and Panel1, so it covers the
        ' detail area.
        fr_NuevoCodigo.Top = frHijo.Top + Panel1.Top
        fr_NuevoCodigo.Left = frHijo.Left + Panel1.Left
        fr_NuevoCodigo.Visible = True
        ' The detail and button frames stay disabled while the overlay is open; only
        ' cmdCancelarCod turns them back on.
        frHijo.Enabled = False
        fr_botones.Enabled = False
        txtNuevoCodigo.Text = ""
        lblProducto.Text = txtnombre.Text
        txtNuevoCodigo.Focus()
    End Sub

    Private Sub cmdNuevoCodigo_Click(sender As Object, e As EventArgs) Handles cmdNuevoCodigo.Click
        NuevoCodigo()
    End Sub

    Private Sub cmdCancelarCod_Click(sender As Object, e As EventArgs) Handles cmdCancelarCod.Click
        fr_NuevoCodigo.Visible = False
        frHijo.Enabled = True
        fr_botones.Enabled = True
        ' Reloads the current product so the detail view and its code grid match the stored data
        ' after the overlay closes.
        MostrarProducto()
    End Sub

    Private Sub txtNuevoCodigo_GotFocus(sender As Object, e As EventArgs) Handles txtNuevoCodigo.GotFocus
        sender.BackColor = misColores.ObtenerColor_Foco
    End Sub

    Private Sub txtNuevoCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNuevoCodigo.KeyPress
        ' Only Enter (character code 13) triggers the save; other keys type normally.
        If Asc(e.KeyChar) = 13 Then
            'Enter
            'comprobar si el codigo que se quiere guardar existe
            'comprobar en el grid

            If Not (ExisteCodBarrasEnGrid(txtNuevoCodigo.Text)) Then
                ' A code already in this product's own grid is skipped with no message; otherwise
                ' the database is checked and a value above -1 is the id of the product that owns
                ' the code.
                Dim idprod As Long = objPrincp.ExisteCodigo(BD, txtNuevoCodigo.Text, id)

                If idprod > -1 Then
                    MsgBox("No se puede duplicar el código. Está asignado a: " & objPrincp.obtenernomProdXCodigo(BD, Str(idprod)),
                           MsgBoxStyle.Information, "Código duplicado")

                Else
                    objPrincp.AñadirCodigoBarras(BD, cn, txtNuevoCodigo.Text, id, grid_Codigos, tablasHEPickeadas, servidorPickeado)
                    ' The box is emptied only after a successful insert, so a rejected code stays
                    ' visible for correction.
                    txtNuevoCodigo.Text = ""
                End If
            End If


        End If
    End Sub

    Public Function ExisteCodBarrasEnGrid(cod As String) As Boolean
        ' Returns False for an empty grid, and stops at the first row whose codArticulo cell
        ' equals the given code.
        ExisteCodBarrasEnGrid = False
        For Each d As DataGridViewRow In grid_Codigos.Rows

            If d.Cells("codArticulo").Value = cod Then
                ExisteCodBarrasEnGrid = True
                Exit For
            End If
        Next
    End Function


End Class
