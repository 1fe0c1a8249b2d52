' Drives product editing on the main form. Clicking a grid row shows that product, and the New,
' Delete, Accept and Cancel buttons move the form between browsing and editing. QueEstaHaciendo
' holds the current action, and ControlLabelInfo shows the one info label that matches it.
' ModoEdicion decides whether text changes in the edit boxes switch the form into change mode.
' Accept saves or deletes according to the action, and both Accept and Cancel return through
' mostarBotonesGeneral, which clears the action and shows the product again.
Imports System.Data.OleDb
Imports Utilidades
Imports PanelTactil

Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"

    Private clasesGlobales As Utilidades1
    Private miconex As ConexionBD
    ''' <summary>
    ''' When True, edits to the watched boxes can trigger change mode. Cancel and a successful
    ''' new-product save reset it from colorear.ObtenerRestriccionModificar for this form's name.
    ''' </summary>
    Private ModoEdicion As Boolean
    Private contadorCodigos As Long
    ''' <summary>
    ''' Holds resources.Nuevo, Modificar or Eliminar. An empty string means no action is pending,
    ''' which ModoCambios relies on.
    ''' </summary>
    Private QueEstaHaciendo As String
    Private GestionarContabilidad As Boolean
    Private miPrincipal As Principal
    Private ConectorP As OleDbConnection
    Private redimensionar As Utilidades.Redimensionar
    Private colorear As Utilidades.Colorear
    Private Titulo As String
    Private txtInfo As String
    Private MensajeError As String

#End Region

    '---------------------------------------------------
    '--------Al hacer click en el GRID------------------
    '---------------------------------------------------
    Private Sub grid_Productos_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid_Productos.CellClick
        Dim fila As Long
        If grid_Productos.Rows.Count = 0 Then
            Exit Sub
        End If
        fila = e.RowIndex
        ' A RowIndex outside the rows, such as -1, falls back to the first row, so CurrentCell
        ' always points at an existing row before MostrarProducto runs.
        If fila < 0 Or fila >= grid_Productos.Rows.Count Then
            fila = 0
        End If

        grid_Productos.ClearSelection()
        grid_Productos.CurrentCell = grid_Productos.Rows(fila).Cells(resources.fil)
        grid_Productos.Refresh()

        Me.MostrarProducto()

    End Sub
    '--------------------------------------------------
    '------------------ALTA ARTICULO
    '----------------------------------------------------
    Private Sub cmdNuevo_Click(sender As Object, e As EventArgs) Handles cmdNuevo.Click
        ' A False result lets the new product start; otherwise the limit notice dialog opens and
        ' the form is left unchanged.
        If clasesGlobales.ComprobarLimiteItems(resources.desOpcion) = False Then

            Me.ModoEdicion = True
            Me.lblMensajeEliminar.Visible = False
            Me.Limpiar()
            ' Runs after Limpiar, so whatever darcodigo writes into txtcodigo is not replaced by
            ' the zero that Limpiar puts there.
            miPrincipal.darcodigo(miconex, contadorCodigos, txtcodigo)
            Me.txtCodigoBarras.Visible = False
            Me.Label5.Visible = False
            txtnombre.Focus()
            ' Stock is editable only while creating; a successful save of a new product sets it
            ' back to read-only.
            Me.txtStock.ReadOnly = False

            Me.QueEstaHaciendo = resources.Nuevo
            Me.ControlLabelInfo(resources.Nuevo)

        Else
            Dim frm As New Avisos.frmAvisoLimite(ConectorP, Titulo, txtInfo, redimensionar, MensajeError, resources.desOpcion)
            frm.ShowDialog()
        End If
    End Sub
    Private Sub ControlLabelInfo(ByVal QueEstaHaciendo As String)
        Me.lblInfoAlta.Visible = False
        Me.lblInfoModificando.Visible = False
        Me.lblInfoEliminando.Visible = False
        ' The three labels share lblInfoAlta's position, so at most one shows in that spot. A
        ' value matching no case, such as an empty string, leaves all three hidden.
        Me.lblInfoModificando.Location = Me.lblInfoAlta.Location
        Me.lblInfoEliminando.Location = Me.lblInfoAlta.Location

        Select Case QueEstaHaciendo
            Case resources.Nuevo
                Me.lblInfoAlta.Visible = True
            Case resources.Modificando
                Me.lblInfoModificando.Visible = True
            Case resources.Eliminando
                Me.lblInfoEliminando.Visible = True
        End Select
    End Sub
    Private Sub Limpiar()
        Me.txtnombre.Text = ""
        Me.cbSeccion.SelectedIndex = -1
        Me.cbProveedor.SelectedIndex = -1
        Me.txtCodigoBarras.Text = ""
        Me.txtcodigo.Text = resources.numCero

        Me.txtmargen.Text = resources.numCero
        Me.txtPrecio.Text = resources.numCero
        Me.txtCoste.Text = resources.numCero
        Me.txtEntrada.Text = resources.numCero
        Me.txtSalida.Text = resources.numCero
        Me.txtStockMinimo.Text = resources.numCero
        Me.txtStock.Text = resources.numCero
        Me.txtImpuesto.Text = resources.numCero
        Me.txtSegundoImpuesto.Text = resources.numCero

        Me.optI.Checked = False
        Me.optV.Checked = False
        Me.optA.Checked = True
        Me.picImagen.BackColor = Color.Transparent
        Me.picImagen.Tag = ""
        Me.chMostrarEnCaja.Checked = True
        Me.optUnidades.Checked = True
        Me.lblPos.Text = 0
        ' cmbUnidad and txtPrecioXMedida are reset only when GestionarContabilidad is True.
        If Me.GestionarContabilidad = True Then
            Me.cmbUnidad.SelectedIndex = 2
            Me.txtPrecioXMedida.Text = resources.numCero
        End If

    End Sub

    Private Sub txtPrecio_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtStockMinimo.GotFocus, txtSegundoImpuesto.GotFocus, cbProveedor.GotFocus, cbSeccion.GotFocus, txtStock.GotFocus, txtmargen.GotFocus, txtCoste.GotFocus, txtImpuesto.GotFocus, txtPrecio.GotFocus, txtnombre.GotFocus, txtcodigo.GotFocus, txtPrecioXMedida.GotFocus
        ' sender is Object, so BackColor is resolved at run time, which lets the same handler
        ' serve the text boxes and the combo boxes.
        sender.BackColor = Me.colorear.ObtenerColor_Foco
    End Sub
    Private Sub txtPrecio_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtStockMinimo.LostFocus, txtSegundoImpuesto.LostFocus, cbProveedor.LostFocus, cbSeccion.LostFocus, txtStock.LostFocus, txtmargen.LostFocus, txtCoste.LostFocus, txtImpuesto.LostFocus, txtPrecio.LostFocus, txtnombre.LostFocus, txtcodigo.LostFocus, txtPrecioXMedida.LostFocus
        sender.BackColor = Me.colorear.ObtenercolorTextBox
    End Sub

    Private Sub txtCoste_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtStockMinimo.TextChanged, txtSegundoImpuesto.TextChanged, txtmargen.TextChanged, txtImpuesto.TextChanged, txtPrecio.TextChanged, txtnombre.TextChanged, txtcodigo.TextChanged, txtPrecioXMedida.TextChanged, txtCoste.TextChanged
        ' The margin is price minus cost, formatted to two decimals: price 12.5 and cost 10 give
        ' 2.50. If either box is not numeric, the margin keeps its old text. Writing txtmargen can
        ' re-enter this handler, which then computes the same string again.
        If IsNumeric(Me.txtCoste.Text) And IsNumeric(Me.txtPrecio.Text) Then
            Me.txtmargen.Text = FormatNumber((CDbl(Me.txtPrecio.Text) - CDbl(Me.txtCoste.Text)), 2)
        End If
        ' Change mode is entered only while editing is allowed and huboCambiosDB reports True.
        If Me.ModoEdicion = True Then
            If Me.huboCambiosDB = True Then
                Me.ModoCambios()
            End If
        End If
    End Sub
    Public Sub ModoCambios()
        Me.fm_boton.Top = 0
        Me.fm_boton.Left = Me.cmdPrimero.Left
        Me.fm_boton.Visible = True
        Me.lblMensajeEliminar.Visible = False
        ' An action that is already set, such as Nuevo or Eliminar, is kept; only an idle form
        ' becomes a modification. The stored action is resources.Modificar, while the label uses
        ' resources.Modificando.
        If QueEstaHaciendo = "" Then
            Me.QueEstaHaciendo = resources.Modificar
            Me.ControlLabelInfo(resources.Modificando)
        End If
    End Sub
    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        Me.mostarBotonesGeneral()
        Me.ModoEdicion = colorear.ObtenerRestriccionModificar(Me.Name)

    End Sub
    Private Sub mostarBotonesGeneral()
        Me.fm_boton.Visible = False
        Me.txtCodigoBarras.Visible = True
        Me.Label5.Visible = True
        Me.QueEstaHaciendo = ""
        Me.MostrarProducto()
    End Sub
    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim TemporContadorCodigos As Long
        ' A result of -1 means the code in txtcodigo is free. Any other value goes through Str to
        ' obtenernomProdXCodigo to name the product that already holds it.
        TemporContadorCodigos = miPrincipal.ExisteCodigo(miconex, txtcodigo.Text, contadorCodigos)

        Dim desicion As String
        desicion = Me.QueEstaHaciendo
        Select Case desicion
            Case resources.Nuevo

                ' If guardar_datos returns False, the form stays in edit mode so the user can
                ' correct the data and accept again.
                If TemporContadorCodigos = -1 Then
                    If Me.guardar_datos() = True Then
                        Me.txtStock.ReadOnly = True
                        Me.mostarBotonesGeneral()
                        Me.ModoEdicion = colorear.ObtenerRestriccionModificar(Me.Name)
                    End If
                Else
                    MsgBox(resources.mensaje11 + miPrincipal.obtenernomProdXCodigo(miconex, Str(TemporContadorCodigos)), MsgBoxStyle.Information, resources.msgbox_titulo)
                End If

            Case resources.Modificar
                If TemporContadorCodigos = -1 Then
                    If Me.guardar_datos() = True Then
                        Me.mostarBotonesGeneral()
                    End If
                Else
                    MsgBox(resources.mensaje11 + miPrincipal.obtenernomProdXCodigo(miconex, Str(TemporContadorCodigos)), MsgBoxStyle.Information, resources.msgbox_titulo)
                End If
            ' Deletion ignores the code check above; it removes the record and returns to
            ' browsing.
            Case resources.Eliminar
                Me.Eliminar_Registro()
                Me.mostarBotonesGeneral()
        End Select
    End Sub
    Private Sub cmdEliminar_Click(sender As Object, e As EventArgs) Handles cmdEliminar.Click
        Dim tipo As String
        tipo = clasesGlobales.ObtenerTipoLic
        ' A demo licence shows the expired-module notice instead of entering delete mode.
        If tipo = resources.LicenciaDemo Then
            Dim frm As New Avisos.frmModCaducado(ConectorP, Titulo, txtInfo, redimensionar, MensajeError)
            frm.ShowDialog()
        Else
            ' ModoCambios runs first to show the button panel. The action is then overwritten with
            ' Eliminar, even if ModoCambios had just set Modificar, so Accept goes to
            ' Eliminar_Registro.
            Me.ModoCambios()
            Me.QueEstaHaciendo = resources.Eliminar
            Me.ControlLabelInfo(resources.Eliminando)
            Me.lblMensajeEliminar.Visible = True
        End If

    End Sub
End Class
