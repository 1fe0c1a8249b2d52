' Handles the product form's fields and keypad. The KeyPress handlers filter keystrokes according
' to the mode held in tipoAltaModificacion, and on Enter or Tab they call colorcajatexto and
' recolour the field. cargarfiltroproductos fills the sales grid from a name search.
' deshabilitardatos and habilitardatos switch the whole editing field set off or on. When the form
' is shown, a check via objUtilidades can close it straight away after a modal notice, and both
' that path and FormClosing clear the shared siguienteFormulario reference.
Option Explicit On
Imports System.Media
Imports System.Data.OleDb
Imports UtilidadesNet
Imports PanelTactil2017.PanelTactil
Imports System.IO.Ports

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs every query in this file: the last-product lookup and the search that fills the grid.
    ''' </summary>
    Dim Conexion_Externa As ConexionNet
    Dim objUtilidades As Utilidades1Net
    ''' <summary>
    ''' Mode string compared against VariablesGlobales.MODIFICAR, AGREGAR and NUMEROREFERENCIA; the
    ''' KeyPress handlers decide which characters to accept from it, and in any other mode they
    ''' leave e.Handled as it arrived.
    ''' </summary>
    Dim tipoAltaModificacion As String
    Dim objComprobaciones As ComprobacionesNet
    ''' <summary>
    ''' Set by txt_ColorBoton to the box that most recently took focus.
    ''' </summary>
    Dim txt_actual As TextBox
    Dim bd As OleDbConnection
    Dim objRedimensionarNet As RedimensionarNet
    Private objColorear As ColorearNet
    ''' <summary>
    ''' Usuario, Contraseña and Empresa, together with bd and objRedimensionarNet, are passed to
    ''' frmModCaducado when the startup check fails.
    ''' </summary>
    Dim Usuario As String
    Dim Contraseña As String
    Dim Empresa As String
    ''' <summary>
    ''' Shared across all instances and set to Nothing both when the check in frmProductos_Shown
    ''' fails and when the form closes.
    ''' </summary>
    Private Shared siguienteFormulario As frmPrincipal

    ''' <summary>
    ''' Returns the stored code of the last product plus one, or 1 when there is nothing usable. For
    ''' example, a last row with id 12 and code 57 gives 58, while no row, a null or zero id, or a
    ''' null code gives 1.
    ''' </summary>
    Public Function ObtenerCodigoProducto() As Long
        Dim DatosUlitmoProducto As DataTableReader = Conexion_Externa.ConsultaBD_DataTableReader(VariablesGlobales.ConsultaUltimoProducto())
        ObtenerCodigoProducto = 1
        If DatosUlitmoProducto.Read Then
            ' A null id counts as 0, so the code column is read only when the id is positive.
            Dim SumadorRegistro As Long = IIf(IsDBNull(DatosUlitmoProducto.Item(VariablesGlobales.CampoProductoId)) = True, 0, DatosUlitmoProducto.Item(VariablesGlobales.CampoProductoId))
            If SumadorRegistro > 0 Then
                ObtenerCodigoProducto = IIf(IsDBNull(DatosUlitmoProducto.Item(VariablesGlobales.CampoCodigoProducto)) = True, 1, DatosUlitmoProducto.Item(VariablesGlobales.CampoCodigoProducto) + 1)
            End If
        End If

        ' The reader is closed before returning on every path, including when Read finds no row.
        DatosUlitmoProducto.Close()
        Return ObtenerCodigoProducto
    End Function

    Private Sub rd_barra_CheckedChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub rd_cocina_CheckedChanged(sender As Object, e As EventArgs)
    End Sub


    Private Sub rd_venta_CheckedChanged(sender As Object, e As EventArgs)
        ' When its own option becomes checked, each of these three handlers sets all three
        ' options, so exactly one of venta, ingredientes and ambos stays checked.
        If Not rd_venta.Checked Then Exit Sub
        rd_venta.Checked = True
        rd_ingredientes.Checked = False
        rd_ambos.Checked = False
    End Sub


    Private Sub rd_ingredientes_CheckedChanged(sender As Object, e As EventArgs)
        If Not rd_ingredientes.Checked Then Exit Sub
        rd_venta.Checked = False
        rd_ingredientes.Checked = True
        rd_ambos.Checked = False
    End Sub

    Private Sub rd_ambos_CheckedChanged(sender As Object, e As EventArgs)
        If Not rd_ambos.Checked Then Exit Sub
        rd_venta.Checked = False
        rd_ingredientes.Checked = False
        rd_ambos.Checked = True
    End Sub

    Private Sub txt_codigo_barras_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Character code 13 is Enter and 9 is Tab, the two keys this handler and the others below
        ' treat as finishing the field.
        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 9 Then
            Call colorcajatexto()
            txt_codigobarras.Focus()
        End If
    End Sub

    Private Sub textonumerico(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 9 Then
            Call colorcajatexto()
        End If

        ' While adding or modifying, only digits and control keys such as Backspace reach the box,
        ' because setting e.Handled to True discards the character.
        If tipoAltaModificacion = VariablesGlobales.MODIFICAR Or tipoAltaModificacion = VariablesGlobales.AGREGAR Then
            If Char.IsDigit(e.KeyChar) Then
                e.Handled = False
            ElseIf Char.IsControl(e.KeyChar) Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub cb_unidadesdemedia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cb_unidadesdemedia.KeyPress
        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 9 Then
            cb_unidadesdemedia.Focus()
            Call colorcajatexto()
            ' Runs after colorcajatexto, so this field's focus colour overrides whatever that call
            ' sets.
            cb_unidadesdemedia.BackColor = color_foco
        End If
    End Sub

    Private Sub txt_coste_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_coste.KeyPress
        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 9 Then
            txt_coste.Focus()
            Call colorcajatexto()
            txt_coste.BackColor = color_foco
        End If
    End Sub

    Private Sub txt_precioventa_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_precioventa.KeyPress
        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 9 Then
            txt_precioventa.Focus()
            Call colorcajatexto()
            txt_precioventa.BackColor = color_foco
        End If
        ' The typed character is replaced by what textoNumericoDosDecimales returns for it and the
        ' sender box, so that call decides what actually appears.
        e.KeyChar = objComprobaciones.textoNumericoDosDecimales(e.KeyChar, sender)
    End Sub

    Private Sub txt_impuesto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_impuesto.KeyPress
        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 9 Then
            txt_impuesto.Focus()
            Call colorcajatexto()
            txt_impuesto.BackColor = color_foco
        End If
        e.KeyChar = objComprobaciones.textoNumericoDosDecimales(e.KeyChar, sender)
    End Sub

    Private Sub txt_stockminimo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_stockminimo.KeyPress
        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 9 Then
            txt_stockminimo.Focus()
            Call colorcajatexto()
            txt_stockminimo.BackColor = color_foco
        End If
        e.KeyChar = objComprobaciones.textoNumericoDosDecimales(e.KeyChar, sender)
    End Sub

    Private Sub txt_stockactual_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_stockactual.KeyPress
        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 9 Then
            txt_stockactual.Focus()
            Call colorcajatexto()
            txt_stockactual.BackColor = color_foco
        End If

        ' In NUMEROREFERENCIA mode only control keys pass, and digits are discarded along with
        ' every other character.
        If tipoAltaModificacion = VariablesGlobales.NUMEROREFERENCIA Then
            If Char.IsDigit(e.KeyChar) Then
                e.Handled = True
            ElseIf Char.IsControl(e.KeyChar) Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If

        ' This check comes after the NUMEROREFERENCIA check, so whichever mode is current decides
        ' the final value of e.Handled.
        If tipoAltaModificacion = VariablesGlobales.MODIFICAR Or tipoAltaModificacion = VariablesGlobales.AGREGAR Then
            If Char.IsDigit(e.KeyChar) Then
                e.Handled = False
            ElseIf Char.IsControl(e.KeyChar) Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txt_descripcion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_descripcion.KeyPress
        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 9 Then
            txt_descripcion.Focus()
            Call colorcajatexto()
            txt_descripcion.BackColor = color_foco
        End If
        If tipoAltaModificacion = VariablesGlobales.NUMEROREFERENCIA Then
            If Char.IsDigit(e.KeyChar) Then
                e.Handled = True
            ElseIf Char.IsControl(e.KeyChar) Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
        If tipoAltaModificacion = VariablesGlobales.MODIFICAR Or tipoAltaModificacion = VariablesGlobales.AGREGAR Then
            If Char.IsDigit(e.KeyChar) Then
                e.Handled = False
            ElseIf Char.IsControl(e.KeyChar) Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txt_posicionpantalla_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_posicionpantalla.KeyPress
        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 9 Then
            txt_posicionpantalla.Focus()
            Call colorcajatexto()
            txt_posicionpantalla.BackColor = color_foco
        End If
        If tipoAltaModificacion = VariablesGlobales.NUMEROREFERENCIA Then
            If Char.IsDigit(e.KeyChar) Then
                e.Handled = True
            ElseIf Char.IsControl(e.KeyChar) Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
        If tipoAltaModificacion = VariablesGlobales.MODIFICAR Or tipoAltaModificacion = VariablesGlobales.AGREGAR Then
            If Char.IsDigit(e.KeyChar) Then
                e.Handled = False
            ElseIf Char.IsControl(e.KeyChar) Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other field handlers, this one has no Enter or Tab handling and only filters
    ''' characters according to the mode.
    ''' </summary>
    Private Sub txt_codigobarras_keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_codigobarras.KeyPress
        If tipoAltaModificacion = VariablesGlobales.NUMEROREFERENCIA Then
            If Char.IsDigit(e.KeyChar) Then
                e.Handled = True
            ElseIf Char.IsControl(e.KeyChar) Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
        If tipoAltaModificacion = VariablesGlobales.MODIFICAR Or tipoAltaModificacion = VariablesGlobales.AGREGAR Then
            If Char.IsDigit(e.KeyChar) Then
                e.Handled = False
            ElseIf Char.IsControl(e.KeyChar) Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub cmdBuscar_Click(sender As Object, e As EventArgs) Handles cmdBuscar.Click
        cargarfiltroproductos()
    End Sub

    ''' <summary>
    ''' Shows the sales grid in place of the ingredients grid and refills it with products whose
    ''' name contains the search text.
    ''' </summary>
    Public Sub cargarfiltroproductos()
        grid_productosventas.Visible = True
        grid_ingredientes.Visible = False
        ' Apostrophes in the search text are doubled before being placed in the LIKE pattern, so
        ' O'Neil becomes O''Neil. Only rows with ingredientes = 0 are returned, ordered by name.
        Dim consultaproductos As String = "SELECT p.id, p.nombre, termino_corto, SIMBOLO ," &
        "incremento_precio from producto p " & " left join impuestos i on p.id_impuesto=i.id " &
        "where p.nombre LIKE '%" & txt_buscanombre.Text.Replace("'", "''") & "%' and ingredientes=" & 0 & " order by p.nombre ASC"
        grid_productosventas.DataSource = Conexion_Externa.ConsultaBD_DataTable(consultaproductos)

        ' Column 0 is p.id and stays hidden. The other widths are percentages of the grid width: a
        ' grid 1000 wide gives 458, 200, 200 and 100, using 95.8% in all. The column indexes
        ' depend on the order of the SELECT list.
        grid_productosventas.Columns(0).Visible = False
        grid_productosventas.Columns(1).Width = grid_productosventas.Width * 45.8 / 100
        grid_productosventas.Columns(2).Width = (grid_productosventas.Width * 20) / 100
        grid_productosventas.Columns(3).Width = (grid_productosventas.Width * 20) / 100
        grid_productosventas.Columns(4).Width = (grid_productosventas.Width * 10) / 100

        grid_productosventas.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        grid_productosventas.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        grid_productosventas.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        grid_productosventas.BackgroundColor = Color.White
    End Sub

    ''' <summary>
    ''' Locks every editing control, the two touch panels and the image button so the record cannot
    ''' be changed until habilitardatos runs.
    ''' </summary>
    Sub deshabilitardatos()
        txt_nombre.Enabled = False
        txt_codigobarras.Enabled = False
        cb_unidadesdemedia.Enabled = False
        txt_coste.Enabled = False
        txt_precioventa.Enabled = False
        txt_impuesto.Enabled = False
        txt_stockminimo.Enabled = False
        txt_stockactual.Enabled = False
        txt_descripcion.Enabled = False
        txt_posicionpantalla.Enabled = False
        Check_mostrarcaja.Enabled = False
        rd_barra.Enabled = False
        rd_cocina.Enabled = False
        rd_venta.Enabled = False
        rd_ingredientes.Enabled = False
        rd_ambos.Enabled = False
        Bt_color.Enabled = False
        pic_imagen.Enabled = False
        List_zonas.Enabled = False
        txt_nombre.BackColor = Color.Black
        PanelTactil_familias.Enabled = False
        PanelTactil_Proveedores.Enabled = False
        cmdQuitarImagen.Enabled = False
    End Sub

    ''' <summary>
    ''' Re-enables the same controls that deshabilitardatos locks.
    ''' </summary>
    Sub habilitardatos()
        txt_nombre.Enabled = True
        txt_codigobarras.Enabled = True
        cb_unidadesdemedia.Enabled = True
        txt_coste.Enabled = True
        txt_precioventa.Enabled = True
        txt_impuesto.Enabled = True
        txt_stockminimo.Enabled = True
        txt_stockactual.Enabled = True
        txt_descripcion.Enabled = True
        txt_posicionpantalla.Enabled = True
        Check_mostrarcaja.Enabled = True
        rd_barra.Enabled = True
        rd_cocina.Enabled = True
        rd_venta.Enabled = True
        rd_ingredientes.Enabled = True
        rd_ambos.Enabled = True
        Bt_color.Enabled = True
        pic_imagen.Enabled = True
        List_zonas.Enabled = True
        PanelTactil_familias.Enabled = True
        PanelTactil_Proveedores.Enabled = True
        cmdQuitarImagen.Enabled = True
    End Sub


    Private Sub List_zonas_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub List_zonas_SelectedIndexChanged(sender As Object, e As EventArgs)
    End Sub


    ''' <summary>
    ''' Clears the shared reference so it no longer points to this closed instance.
    ''' </summary>
    Private Sub frmProductos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        frmPrincipal.siguienteFormulario = Nothing
    End Sub

    ''' <summary>
    ''' Records the focused box in txt_actual, gives it the focus colour and selects its whole text
    ''' so that typing replaces the content.
    ''' </summary>
    Private Sub txt_ColorBoton(sender As Object, e As EventArgs) Handles txtCodCabys.GotFocus
        txt_actual = sender
        sender.BackColor = objColorear.ObtenerColor_Foco
        sender.SelectAll()
    End Sub

    ''' <summary>
    ''' Restores the normal text box colour from objColorear when the box loses focus.
    ''' </summary>
    Private Sub txt_salir_color(sender As Object, e As EventArgs) Handles txtCodCabys.LostFocus
        sender.BackColor = objColorear.ObtenercolorTextBox
    End Sub

    ''' <summary>
    ''' If comprobarfechasBorrar returns False, the notice is shown modally first, and only after it
    ''' is dismissed is the shared reference cleared and the form closed.
    ''' </summary>
    Private Sub frmProductos_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If comprobarfechasBorrar() = False Then
            Dim MensajeModCaducado As New Avisos.frmModCaducado(bd, Usuario, Contraseña, objRedimensionarNet, Empresa)
            MensajeModCaducado.ShowDialog()
            frmPrincipal.siguienteFormulario = Nothing
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Starts at True. When ObtenerTipoLic returns 3 the result stays True, and for any other value
    ''' the result comes from ComprobarFechas for that value.
    ''' </summary>
    Private Function comprobarfechasBorrar() As Boolean
        Dim tipolic As String = objUtilidades.ObtenerTipoLic
        comprobarfechasBorrar = True
        If tipolic = 3 Then
        Else
            comprobarfechasBorrar = objUtilidades.ComprobarFechas(tipolic)
        End If
    End Function

    Private Sub grid_productosventas_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    ''' <summary>
    ''' Only hides fr_VerProductos; pic_imagen is not changed here.
    ''' </summary>
    Private Sub cmdQuitarImagen_Click(sender As Object, e As EventArgs) Handles cmdQuitarImagen.Click
        fr_VerProductos.Visible = False
    End Sub


    ''' <summary>
    ''' Every listed keypad button runs this same handler, which passes the clicked button to
    ''' EscribirTeclado as sender.
    ''' </summary>
    Private Sub tecla_click(sender As Object, e As EventArgs) Handles bt_8.Click, Button24.Click, bt_9.Click, Button25.Click, bt_6.Click, Button26.Click, bt_5.Click, Button27.Click, bt_4.Click, Button28.Click, bt_2.Click, bt_3.Click, bt_7.Click, Button32.Click, bt_0.Click, Button33.Click, bt_ce.Click, Button11.Click, Button13.Click, Button10.Click, Button14.Click, Button9.Click, Button15.Click, Button16.Click, Button17.Click, Button5.Click, Button2.Click, Button21.Click, Button22.Click, Button34.Click, Button35.Click, Button36.Click, Button23.Click, Button29.Click, Button30.Click, Button31.Click, Button12.Click, Button8.Click, Button7.Click, Button6.Click, Button18.Click, Button19.Click, Button20.Click, bt_1.Click
        EscribirTeclado(sender)
    End Sub

End Class
