' Event handlers for the form: focus handlers recolour a text box and select its text, key-press
' handlers pass typed characters through numeric checks, and button handlers swap the info panel
' with the data panel. When the form is shown it checks the licence; if the check fails, it opens
' an expired-licence dialog modally, clears _instanced and closes the form.
Imports System.Data.OleDb
Imports UtilidadesNet
Imports PanelTactil2017
Imports Avisos

Partial Public Class frmMenuFast
    Inherits System.Windows.Forms.Form

    '----MODOS BBDD
    '----FIN MODOS BBDD
    '----MODOS PANTALLA
    '----FIN MODOS PANTALLA
    '----MODOS SESION
    Private _ncargo As String
    ''' <summary>
    ''' These session values, with the position in _ncargo, are passed on to frmModCaducado when the
    ''' licence check fails.
    ''' </summary>
    Private _nombreUsuario As String
    Private _idUsuario As String
    ''' <summary>
    ''' Read in ComprobarFechaLicencia, so it must be assigned before the Shown event fires.
    ''' </summary>
    Private utilidades1 As Utilidades1Net

    Private Sub txt_descripcionnumerica_menu_TextChanged(sender As Object, e As EventArgs)
        btnNuevaFamilia.Text = txt_descripcionnumerica_menu.Text
    End Sub

    Private Sub txt_descripcionnumerica_menu_KeyPress(sender As Object, e As KeyPressEventArgs)
        ' The typed key is replaced by whatever textoNumerico returns, so that function decides
        ' which characters reach the box.
        e.KeyChar = comprobaciones.textoNumerico(e.KeyChar, sender, 0)
    End Sub

    Private Sub txt_descripcionnumerica_menu_GotFocus(sender As Object, e As EventArgs)
        ' sender is late-bound, so this works for any control that has BackColor and SelectAll.
        sender.BackColor = colorear.ObtenerColor_Foco
        sender.SelectAll()
    End Sub

    Private Sub txt_descripcionnumerica_menu_LostFocus(sender As Object, e As EventArgs)
        sender.BackColor = colorear.ObtenercolorTextBox
    End Sub

    Private Sub txt_vender_menu_GotFocus(sender As Object, e As EventArgs)
        sender.BackColor = colorear.ObtenerColor_Foco
        sender.selectAll()
    End Sub

    Private Sub txt_vender_menu_LostFocus(sender As Object, e As EventArgs)
        sender.BackColor = colorear.ObtenercolorTextBox
    End Sub

    Private Sub chbasexmenu_CheckedChanged(sender As Object, e As EventArgs)
        frPrecio.Visible = chbasexmenu.Checked
    End Sub

    Private Sub txt_precio_menu_KeyPress(sender As Object, e As KeyPressEventArgs)
        e.KeyChar = comprobaciones.textoNumericoDosDecimales(e.KeyChar, sender)
    End Sub

    Private Sub btnInformacion_Click(sender As Object, e As EventArgs)
        frInfo.Visible = True
        Panel_datos_menu.Visible = False
    End Sub
    Private Sub btnAtrasInfo_Click(sender As Object, e As EventArgs)
        frInfo.Visible = False
        Panel_datos_menu.Visible = True
    End Sub
    Private Sub frmMenu_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        If Not ComprobarFechaLicencia() Then
            Dim fModaEscritura As New frmModCaducado(conn, _ncargo, _nombreUsuario, redimensionar, _idUsuario)
            Dim resp As DialogResult = fModaEscritura.ShowDialog
            ' Ask whether the licence check passes; ComprobarFechaLicencia returns True when it
            ' does.
            _instanced = Nothing
            Me.Close()
        End If

    End Sub

    Private Function ComprobarFechaLicencia() As Boolean
        Dim trial As String = utilidades1.ObtenerTipoLic
        Dim TrialCaducado As Boolean = True
        ' The string is converted to a number for this comparison; type 3 passes without any date
        ' check.
        If trial = 3 Then
            Return TrialCaducado
        Else
            ' Any other type is judged by ComprobarFechas, and its result is returned unchanged.
            TrialCaducado = utilidades1.ComprobarFechas(trial)
            Return TrialCaducado
        End If
    End Function

    Private Sub frmMenu_Load(sender As Object, e As EventArgs)
    End Sub
    Private Sub txt_buscar_n_TextChanged(sender As Object, e As EventArgs)
        ' Matches the text typed in ct_buscar_n against the Referencia column of grid_productos.
        Dim indice As Integer = Filtrar_DataGridView(ct_buscar_n.Text, "Referencia", grid_productos)
    End Sub

    Private Sub txt_buscar_n_GotFocus(sender As Object, e As EventArgs)
        EscribirTeclado(sender)
    End Sub

    Private Sub btnQuitarImagenFamilia_Click(sender As Object, e As EventArgs) Handles cmdQuitarImagen.Click
        ' The image and its Tag are cleared together.
        picimagenfamiliamenu.Image = Nothing
        picimagenfamiliamenu.Tag = ""
    End Sub

End Class
