' Edits one product family (name, numeric description, screen position, colour, image and a
' show-in-register check) and keeps a preview button in step with those fields. The form switches
' between a browsing layout and an editing layout by showing or hiding buttons and panels. XmlType
' records the current edit kind and decides which keystrokes the numeric boxes accept. The accept
' handler checks the licence, asks for confirmation, deletes the family whose code is held in
' lblCodFamilia.Tag and returns to the initial screen. Cancel hands over to the product-assignment
' view when the family has no products yet.
Imports System.Data.OleDb
Imports System.IO
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.Printing
Imports System.Drawing.Printing
Imports UtilidadesNet
Imports Avisos
Imports FacturacionElectronicaPV

Partial Public Class frmGenerica
    Inherits System.Windows.Forms.Form

    Dim connectionString As OleDbConnection
    Dim mRedimensionarNet As RedimensionarNet
    Dim mColorearNet As ColorearNet
    Dim _UsuarioLogadoCodigo As String

    Dim _UsuarioLogadoNombre As String
    Dim _PermisoUsuarioLogado As String

    ''' <summary>
    ''' Shared across instances; the Shown handler sets it to Nothing before closing the form when
    ''' the licence check fails.
    ''' </summary>
    Private Shared FormularioActivo As frmGenerica
    Dim mConexionNet As UtilidadesNet.ConexionNet
    Dim mUtilidades1Net As Utilidades1Net

    Dim FamiliaAceptar As String
    ''' <summary>
    ''' Holds the chosen colour as the text of its ARGB integer; limpiarcajas resets it to an empty
    ''' string, meaning no colour has been chosen.
    ''' </summary>
    Dim ColorFamilia As String
    Dim NombreFamiliaAceptar As String
    ''' <summary>
    ''' Edit kind compared with gCxmlnuevo, gCxmlmodificar and gCxmlnumero; it is set when editing
    ''' starts and read by the key filters.
    ''' </summary>
    Dim XmlType As String
    ''' <summary>
    ''' Set by cajafoco to the last text box that received focus.
    ''' </summary>
    Dim CajaTextoFoco As System.Windows.Forms.TextBox

    Private Sub cmdnuevo_Click_1(sender As Object, e As EventArgs)
        ' Enters edit mode without clearing the boxes, so the values already loaded for the family
        ' stay in place for changing.
        XmlType = gCxmlmodificar
        habilitardatos()
        ModoCambios()
        txt_nombrefamilia.Focus()
    End Sub


    Private Sub bt_colorfamiliagenerica_Click_1(sender As Object, e As EventArgs)
        Dim FormularioColores = New ColorDialog()
        Dim colorArgb As String
        If FormularioColores.ShowDialog() = DialogResult.OK Then
            ' ToArgb gives a signed integer that is stored here as text; for example, opaque red
            ' becomes "-65536".
            colorArgb = FormularioColores.Color.ToArgb()
            If colorArgb.Length > 0 Then
                ' The Tag keeps the ARGB text, and ColorFamilia is read back from
                ' bt_colorfamiliagenerica.Tag, so this works only when that button raised the
                ' event.
                sender.Tag = colorArgb
                sender.BackColor = FormularioColores.Color
                btnNuevaFamilia.BackColor = FormularioColores.Color
                ColorFamilia = bt_colorfamiliagenerica.Tag
            End If
        End If
    End Sub


    ''' <summary>
    ''' Uses the size in KB rounded to two decimals, so a file of 51,200 bytes (50.00 KB) passes and
    ''' one of 51,300 bytes (50.10 KB) fails; a missing file counts as 0 KB and passes.
    ''' </summary>
    Private Function FicheroMenorIgual50kB(ByVal sFichero As String) As Boolean
        FicheroMenorIgual50kB = False
        If getTamFile(sFichero) <= 50.0 Then : FicheroMenorIgual50kB = True : End If
    End Function

    Function getTamFile(ByVal path As String) As Double
        Dim fInfo As New System.IO.FileInfo(path)
        ' Divides the byte length by 1024 to get KB and rounds to two decimal places.
        If fInfo.Exists Then : Return Math.Round((fInfo.Length / 1024.0), 2) : Else : Return 0 : End If
    End Function

    Private Sub cmdselecimagen_Click(sender As Object, e As EventArgs)
        Dim dlgAbrirFichero As OpenFileDialog
        dlgAbrirFichero = New OpenFileDialog()
        dlgAbrirFichero.Title = gCxmlLBPseleccionimg + txt_nombrefamilia.Text
        dlgAbrirFichero.InitialDirectory = Application.StartupPath & gCdirimagengenericas
        dlgAbrirFichero.Filter = gCxmlLBPimagenes
        dlgAbrirFichero.FilterIndex = 1
        dlgAbrirFichero.RestoreDirectory = True

        If dlgAbrirFichero.ShowDialog() = DialogResult.OK Then
            Dim sFichero As String = dlgAbrirFichero.FileName
            If sFichero.Length > 0 Then
                If sFichero.Length > 0 Then
                    If FicheroMenorIgual50kB(sFichero) Then
                        picimagenfamiliagen.Tag = sFichero
                        picimagenfamiliagen.Load(sFichero)
                        ' A second bitmap is made and scaled to the preview button's current size;
                        ' disposing the original straight after frees its hold on the file.
                        Dim imgOriginal As Drawing.Bitmap = New Drawing.Bitmap(sFichero)
                        Dim imgRedimensionada As Drawing.Bitmap = New Drawing.Bitmap(imgOriginal, Me.btnNuevaFamilia.Width, Me.btnNuevaFamilia.Height)
                        imgOriginal.Dispose()
                        btnNuevaFamilia.Image = (imgRedimensionada)
                    Else
                        ' Files over 50 KB are refused and the current image is left as it was.
                        MsgBox(gCxmlLBPfichmayor50KB, MsgBoxStyle.Information, gCxmlLBPAtencion)
                    End If
                End If
            End If
        End If
    End Sub

#Region "Modos Formulario"
    Sub ModoCambios()
        ' Accept and Cancel take over the positions of Exit and Delete, so the editing layout
        ' reuses the same screen spots.
        bt_aceptar.Location = bt_salir.Location
        bt_aceptar.Visible = True

        bt_cancelar.Location = cmdeliminar.Location
        bt_cancelar.Visible = True

        cmdeliminar.Visible = False
        cmdmodificar.Visible = False
        cmdnuevo.Visible = False
        bt_salir.Visible = False

        Panel_lista_producto.Visible = False
        frFamiliaNueva.Visible = True
        PanelTactil_familias.Visible = False
    End Sub
    ''' <summary>
    ''' Brings back the browsing buttons and panels; the button positions changed by ModoCambios are
    ''' not set back here.
    ''' </summary>
    Sub ModoNavegacion()
        cmdeliminar.Visible = True
        cmdmodificar.Visible = True
        cmdnuevo.Visible = True
        bt_salir.Visible = True

        bt_aceptar.Visible = False
        bt_cancelar.Visible = False

        Panel_lista_producto.Visible = False
        Panel_datos_generica.Visible = True
        Panel_productosincluidos.Visible = True
        frFamiliaNueva.Visible = False
        PanelTactil_familias.Visible = True
    End Sub

#End Region
#Region "Habilitar Desabilitar Cajas Texto"

    Sub deshabilitardatos()
        txt_nombrefamilia.Enabled = False
        txt_descripcionnumerica.Enabled = False
        txt_posicionpantalla.Enabled = False
        bt_colorfamiliagenerica.Enabled = False
        picimagenfamiliagen.Enabled = False
        Check_mostrarcaja_si.Enabled = False

        btnAñadir.Enabled = False

        cmdQuitarImagen.Enabled = False

    End Sub
    Sub habilitardatos()
        txt_nombrefamilia.Enabled = True
        txt_descripcionnumerica.Enabled = True
        txt_posicionpantalla.Enabled = True
        bt_colorfamiliagenerica.Enabled = True
        picimagenfamiliagen.Enabled = True
        Check_mostrarcaja_si.Enabled = True

        btnAñadir.Enabled = True

        cmdQuitarImagen.Enabled = True
    End Sub
#End Region

#Region "Limpiar Cajas Texto"
    Private Sub cmdnuevo_Click(sender As Object, e As EventArgs)
        ' A new family can be started only while the item limit for this label has not been
        ' reached; otherwise the limit dialog is shown and its result is not used.
        If mUtilidades1Net.ComprobarLimiteItems(gCxmlLBframprods) = False Then
            XmlType = gCxmlnuevo
            limpiarcajas()
            habilitardatos()
            ModoCambios()
            txt_nombrefamilia.Focus()
        Else
            Dim frmavisolim As frmAvisoLimite
            frmavisolim = New frmAvisoLimite(connectionString, _UsuarioLogadoCodigo, _UsuarioLogadoNombre, mRedimensionarNet, _PermisoUsuarioLogado, gCxmlLBframprods)
            Dim result As DialogResult = frmavisolim.ShowDialog
        End If
    End Sub
    Sub limpiarcajas()
        txt_descripcionnumerica.Text = ""
        txt_nombrefamilia.Text = ""
        txt_posicionpantalla.Text = ""

        ' New families default to being shown at the register, and their colour button goes back
        ' to the normal button background.
        Check_mostrarcaja_si.Checked = True

        picimagenfamiliagen.Image = Nothing
        picimagenfamiliagen.Tag = ""

        ColorFamilia = ""
        bt_colorfamiliagenerica.BackColor = mColorearNet.ObtenercolorFondoBoton
    End Sub
    ''' <summary>
    ''' Besides resetting the background colours this also clears the picture box image, so every
    ''' focus handler that calls it removes the image shown there.
    ''' </summary>
    Sub colorcajatexto()
        txt_descripcionnumerica.BackColor = color_cajatexto
        txt_nombrefamilia.BackColor = color_cajatexto
        txt_posicionpantalla.BackColor = color_cajatexto

        bt_colorfamiliagenerica.ForeColor = color_boton
        picimagenfamiliagen.Image = Nothing


    End Sub
#End Region

#Region "Botones Enter a Letras y Numeros"
    Private Sub txt_descripcionnumerica_KeyPress(sender As Object, e As KeyPressEventArgs)
        ' Enter (13) or Tab (9) highlights this box as the focused one.
        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 9 Then
            txt_descripcionnumerica.Focus()
            colorcajatexto()
            txt_descripcionnumerica.BackColor = color_foco
        End If
        ' In number mode the box accepts only digits and control keys such as Backspace; marking a
        ' key as handled throws it away.
        If XmlType = gCxmlnumero Then : If Char.IsDigit(e.KeyChar) Then : e.Handled = False : ElseIf Char.IsControl(e.KeyChar) Then : e.Handled = False : Else : e.Handled = True : End If : End If
    End Sub
    Private Sub txt_nombrefamilia_GotFocus(sender As Object, e As EventArgs)
        txt_nombrefamilia.Focus()
        colorcajatexto()
        txt_nombrefamilia.BackColor = color_foco
    End Sub
    Private Sub txt_posicionpantalla_Keypress(sender As Object, e As KeyPressEventArgs)
        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 9 Then
            txt_posicionpantalla.Focus()
            colorcajatexto()
            txt_posicionpantalla.BackColor = color_foco
        End If
        If XmlType = gCxmlnumero Then : If Char.IsDigit(e.KeyChar) Then : e.Handled = False : ElseIf Char.IsControl(e.KeyChar) Then : e.Handled = False : Else : e.Handled = True : End If : End If
        ' In new or modify mode the position box also accepts only digits and control keys.
        If XmlType = gCxmlnuevo Or XmlType = gCxmlmodificar Then : If Char.IsDigit(e.KeyChar) Then : e.Handled = False : ElseIf Char.IsControl(e.KeyChar) Then : e.Handled = False : Else : e.Handled = True : End If : End If
    End Sub
    Private Sub txt_descripcionnumerica_GotFocus(sender As Object, e As EventArgs)
        txt_descripcionnumerica.Focus()
        colorcajatexto()
        txt_descripcionnumerica.BackColor = color_foco
    End Sub
    Private Sub txt_posicionpantalla_GotFocus(sender As Object, e As KeyPressEventArgs)
        ' Uses the same digit-only filter as the position KeyPress handler and reads the key from
        ' its KeyPressEventArgs.
        If XmlType = gCxmlnumero Then : If Char.IsDigit(e.KeyChar) Then : e.Handled = False : ElseIf Char.IsControl(e.KeyChar) Then : e.Handled = False : Else : e.Handled = True : End If : End If
        If XmlType = gCxmlnuevo Or XmlType = gCxmlmodificar Then : If Char.IsDigit(e.KeyChar) Then : e.Handled = False : ElseIf Char.IsControl(e.KeyChar) Then : e.Handled = False : Else : e.Handled = True : End If : End If
    End Sub
    Sub colorescajatexto()
        txt_nombrefamilia.BackColor = color_cajatexto
        txt_descripcionnumerica.BackColor = color_cajatexto
        txt_posicionpantalla.BackColor = color_cajatexto
    End Sub
#End Region

#Region "Botones Aceptar Cancelar"
    Private Sub bt_aceptar_Click_2(sender As Object, e As EventArgs)


        Dim _Tipo_Lic As String
        _Tipo_Lic = mUtilidades1Net.ObtenerTipoLic()

        If _Tipo_Lic = gCxmllicenciacaducada Then

            Dim frmavisolim As New frmModCaducado(connectionString, _UsuarioLogadoCodigo, _UsuarioLogadoNombre, mRedimensionarNet, _PermisoUsuarioLogado)
            frmavisolim.ShowDialog()

            Exit Sub
        End If

        ' The condition text built here is not passed to the delete below, which builds its own
        ' condition from lblCodFamilia.Tag.
        Dim LblCodFam As String = ""
        FamiliaAceptar = -1
        LblCodFam = LblCodFam + "codigoFamilia = " + FamiliaAceptar + " and "
        Dim Answer As String

        ' A family whose code tag equals 1 is refused with a system message and nothing is
        ' deleted.
        If lblCodFamilia.Tag = 1 Then
            MsgBox(gCxmlLBPMensajesistema)
            Exit Sub
        Else
            Answer = MsgBox(gCxmlLBPestasegurode + gCxmlLBPdearchivarlaFamilia + NombreFamiliaAceptar + "?", MsgBoxStyle.OkCancel)
        End If
        ' The delete runs only when the first prompt returns OK; the second prompt is OK-only and
        ' only informs, so its result does not stop the delete.
        If Answer = vbOK Then
            Dim Answer_phone_mobil As MsgBoxResult
            Answer_phone_mobil = MsgBox(gCxmlLBPestasegurode + gCxmlLBPdearchivarlaFamilia + NombreFamiliaAceptar + gCxmlLBPenlosdispostivoscorrespondientes, MsgBoxStyle.OkOnly)
            ' The delete condition is gCxmlcodigoFamiliaSql followed directly by the family code
            ' taken from the label's Tag.
            mConexionNet.Delete_BD_Local(gCNTablaFamilias, "", False, gCxmlcodigoFamiliaSql & lblCodFamilia.Tag & "")
            PantallaInicial()
            Exit Sub
        End If
    End Sub
    Private Sub bt_cancelar_Click_2(sender As Object, e As EventArgs)
        ' The move to the product-assignment view happens only when ProductosEnFamilia returns
        ' False; otherwise Cancel does nothing.
        Dim mProductosEnFamilia As Boolean = ProductosEnFamilia()
        If mProductosEnFamilia = False Then
            bt_salir_Click(bt_aceptar, Nothing)
            AñadirProductos()
        End If
    End Sub
    ''' <summary>
    ''' Hides the browsing buttons and the data panel, then fills the product list and reloads the
    ''' current family's data from lblCodFamilia.Tag.
    ''' </summary>
    Sub AñadirProductos()
        bt_salir.Visible = False
        cmdeliminar.Visible = False
        cmdmodificar.Visible = False
        cmdnuevo.Visible = False
        bt_cancelar.Visible = False

        Panel_datos_generica.Visible = False
        Panel_lista_producto.Visible = True
        Panel_productosincluidos.Visible = True

        habilitardatos()
        cargarlistaproductos()
        MostrarDatosFamilia(lblCodFamilia.Tag)


    End Sub
#End Region

    Private Sub txt_nombrefamilia_TextChanged(sender As Object, e As EventArgs)
        ' The preview label and the preview button text (set from the numeric description below)
        ' update as the user types.
        lblNuevaFamilia.Text = txt_nombrefamilia.Text
    End Sub
    Private Sub cajafoco(sender As Object, e As EventArgs)
        CajaTextoFoco = CType(sender, System.Windows.Forms.TextBox)
        ' Focus colour comes from ColorearNet, while SalirCajaTexto puts back the button
        ' background colour, not the text-box colour used by colorcajatexto.
        sender.BackColor = mColorearNet.ObtenerColor_Foco
    End Sub
    Private Sub SalirCajaTexto(sender As Object, e As EventArgs)
        sender.BackColor = mColorearNet.ObtenercolorFondoBoton
    End Sub

    Private Sub txt_descripcionnumerica_TextChanged(sender As Object, e As EventArgs)
        btnNuevaFamilia.Text = txt_descripcionnumerica.Text
    End Sub

    Private Sub frmfamiliasgenerica_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' When the licence check fails, the expiry dialog is shown and the form closes at once
        ' after the shared reference is cleared.
        If PermisoGestionParaPDA() = False Then
            Dim frmavisolim As New frmModCaducado(connectionString, _UsuarioLogadoCodigo, _UsuarioLogadoNombre, mRedimensionarNet, _PermisoUsuarioLogado)
            Dim result As DialogResult = frmavisolim.ShowDialog
            FormularioActivo = Nothing
            Me.Close()
            Exit Sub
        End If
    End Sub

    Private Function PermisoGestionParaPDA() As Boolean
        Dim mTipoLicencia As String
        mTipoLicencia = mUtilidades1Net.ObtenerTipoLic()
        Dim result As Boolean = True
        ' Licence type 3 is accepted without a date check; every other type depends on
        ' ComprobarFechas.
        Select Case mTipoLicencia
            Case 3
            Case Else : result = mUtilidades1Net.ComprobarFechas(mTipoLicencia)
        End Select
        Return result
    End Function


    Private Sub ct_buscar_n_TextChanged(sender As Object, e As EventArgs)
        ' Filters grid_productos on the description column as the search text changes; the
        ' returned value is not used.
        Dim intcaja As Integer = Filtrar_DataGridView(ct_buscar_n.Text, gCxmlDescripcion, grid_productos)
    End Sub

    Private Sub links_tactil_click_numeros(sender As Object, e As EventArgs) Handles Button31.Click, Button12.Click, Button8.Click, Button7.Click, Button6.Click, Button18.Click, Button19.Click, Button20.Click
        ' Each listed on-screen key button passes itself to EscribirTeclado.
        EscribirTeclado(sender)
    End Sub

    Private Sub quitarImagen(sender As Object, e As EventArgs) Handles cmdQuitarImagen.Click
        ' Clears only the picture box and its stored path; the preview button keeps any image
        ' already set on it.
        picimagenfamiliagen.Image = Nothing
        picimagenfamiliagen.Tag = ""
    End Sub
End Class
