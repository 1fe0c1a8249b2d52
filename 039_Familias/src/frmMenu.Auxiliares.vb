' Partial form class with helper handlers for editing product families: it picks a family image
' capped at 50 KB, deletes a family together with its products, filters keystrokes in numeric
' fields, recolors text boxes on focus, filters the product grid as text is typed and can close
' the form on display. The image path lives in picimagenfamiliamenu.Tag, and lblCodFamilia.Tag
' holds the family id that the delete statements use. The handlers call basedatos, util, compr and
' colorear, so those fields must be assigned before any of these events fire.
Imports System.IO
Imports System.Data.OleDb
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports UtilidadesNet
Imports Avisos
Partial Public Class frmMenu
    Inherits System.Windows.Forms.Form

    Dim redimensionar As UtilidadesNet.RedimensionarNet
    Dim colorear As UtilidadesNet.ColorearNet
    ''' <summary>
    ''' Passed unchanged, with miruta_bd, redimensionar and datosproducto, to the frmModCaducado
    ''' constructor in both places that open that dialog.
    ''' </summary>
    Dim dirbasedatosnuevodirectorio As String
    Dim miruta_bd As String
    Dim datosproducto As String

    Dim basedatos As ConexionNet
    Dim util As Utilidades1Net
    Dim PosicionFamiliaSeleccionada As String

    ''' <summary>
    ''' Family name shown in the delete confirmation and warning messages.
    ''' </summary>
    Dim txtorden As String
    Dim compr As ComprobacionesNet
    ''' <summary>
    ''' Last text box that received focus through txt_buscar_n_GotFocus.
    ''' </summary>
    Dim foco As TextBox

    ''' <summary>
    ''' Lets the user choose an image file and checks its size before using it. The chosen file
    ''' becomes the family image, and a copy scaled to the button's size becomes the image on
    ''' btnNuevaFamilia.
    ''' </summary>
    Private Sub cargarImagen(sender As Object, e As EventArgs)
        Dim abrir As New OpenFileDialog
        abrir.Title = "Abrir Imagen"
        abrir.InitialDirectory = Application.StartupPath & "\"
        abrir.Filter = ("Bitmap file (*.bmp;*.jpeg;*.jpg;*.png;*.gif)|*.bmp;*.jpeg;*.jpg;*.png;*.gif")
        abrir.FilterIndex = 1
        abrir.RestoreDirectory = True
        If (abrir.ShowDialog() = DialogResult.OK) Then

            Dim imagen As String = abrir.FileName
            If imagen.Length > 0 Then
                If imagen.Length > 0 Then
                    If ComprobarTamañoImagenMaxAceptado50KB(imagen) = True Then
                        ' Tag keeps the full file path, and cmdQuitarImagen resets it to an empty
                        ' string.
                        picimagenfamiliamenu.Tag = imagen
                        picimagenfamiliamenu.Load(imagen)

                        Dim bmp As New Bitmap(imagen)
                        ' Stretched to the button's exact width and height without keeping the
                        ' aspect ratio, so an 80x60 button gets an 80x60 copy.
                        Dim Img As New Bitmap(bmp, btnNuevaFamilia.Width, btnNuevaFamilia.Height)
                        btnNuevaFamilia.Image = Img
                        ' The source bitmap is disposed once the scaled copy exists; the button
                        ' keeps only the copy.
                        bmp.Dispose()
                    Else

                        MsgBox("La imagen supera el maximo permitido: 50kb" & vbNewLine & vbNewLine & "Le sugerimos redimensionar la imagen en un tamaño de  2cm de alto x 2cm de ancho", MsgBoxStyle.Information, "Atención!")


                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Accepts sizes up to and including 50 KB. For example, 51,200 bytes gives 50.00 and passes,
    ''' while 51,250 bytes gives 50.05 and is rejected. A file that does not exist reports 0 and
    ''' therefore passes.
    ''' </summary>
    Private Function ComprobarTamañoImagenMaxAceptado50KB(ByVal ruta As String) As Boolean
        Dim tamaño As Double
        Dim correcto As Boolean = False
        tamaño = getTamFile(ruta)
        If tamaño <= 50 Then
            correcto = True
        End If

        Return correcto
    End Function
    Function getTamFile(ByVal path As String) As Double
        Dim info As FileInfo = New FileInfo(path)
        Dim size As Double
        If (info.Exists = True) Then
            ' Converts bytes to kilobytes by dividing by 1024, then rounds to two decimals.
            size = info.Length() / 1024
            Return Math.Round(size, 2)
        Else
            Return 0
        End If
    End Function
    Private Sub txt_buscar_n_GotFocus(sender As Object, e As EventArgs)
        ' sender is late-bound here, so the control must expose BackColor and SelectAll.
        foco = sender
        sender.BackColor = colorear.ObtenerColor_Foco
        sender.SelectAll()
    End Sub

    Private Sub txt_buscar_n_LostFocus(sender As Object, e As EventArgs)
        sender.BackColor = colorear.ObtenercolorTextBox
    End Sub


    Private Sub EliminarFamilia(sender As Object, e As EventArgs)
        Dim tipolic As String = util.ObtenerTipoLic
        ' When the licence type equals this code, the expiry dialog is shown and nothing is
        ' deleted.
        If tipolic = "3778" Then
            Dim modcaduca As New frmModCaducado(conexion, dirbasedatosnuevodirectorio, miruta_bd, redimensionar, datosproducto)
            modcaduca.ShowDialog()
            Exit Sub
        End If
        Dim borrar As String
        Dim mssql As String = ""

        PosicionFamiliaSeleccionada = -1 'colocamos cualquier número  para la selección del Datgrid  se coloca a -1 para que no de posicion
        mssql = mssql & "DETALLE PRODUCTO FAMILIA:[" & PosicionFamiliaSeleccionada & "]" & vbCrLf

        ' A family id of 1 cannot be deleted.
        If lblCodFamilia.Tag = 1 Then
            MsgBox("Deberá configurar al menos una de las familias de productos; anteriormente indicada")
            Exit Sub
        End If
        borrar = MsgBox("Está seguro que desea Eliminar la Familia : " & txtorden & vbNewLine & " de forma definitiva?", MsgBoxStyle.OkCancel)
        If borrar = MsgBoxResult.Ok Then
            ' elimina los productos de la familia y después la propia familia
            MsgBox("Va proceder a borrar los productos pertencientes a la familia " & txtorden & " para borrar la misma")
            ' Products are removed before their family row so that no product remains pointing at
            ' a deleted family. The id is concatenated straight into the WHERE clause.
            basedatos.Delete_BD_Local("tbproductosfamiliamenu", "", False, "Where id_familia = " & lblCodFamilia.Tag & "")
            basedatos.Delete_BD_Local("tbfamilia", "", False, "Where id_familia = " & lblCodFamilia.Tag & "")
            ' Reloads the initial screen so the deleted family is no longer shown.
            PantallaInicial()
        End If


    End Sub


    Private Sub btnNuevaFamilia_TextChanged(sender As Object, e As EventArgs)
        ' Copies the name text box into both labels each time the text changes.
        lblNuevaFamilia.Text = txt_nombre_menu.Text
        Lb_familiaseleccionada_menu.Text = txt_nombre_menu.Text
    End Sub
    Private Sub btnNuevaFamilia_Click_1(sender As Object, e As EventArgs)
        btnNuevaFamilia.Text = txt_descripcionnumerica_menu.Text

    End Sub

    Public Sub colorcajatexto()
        txt_nombre_menu.BackColor = color_cajatexto
        txt_descripcionnumerica_menu.BackColor = color_cajatexto
        txt_posicionpantalla_menu.BackColor = color_cajatexto
        txt_pvp.BackColor = color_cajatexto
        txt_impuesto.BackColor = color_cajatexto
    End Sub

    Private Sub EnterParaDescripcionnumerica(sender As Object, e As KeyPressEventArgs)

        ' Enter (13) or Tab (9) moves focus to the numeric description box, resets every box's
        ' colour and highlights only that box.
        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 9 Then
            txt_descripcionnumerica_menu.Focus()
            colorcajatexto()
            txt_descripcionnumerica_menu.BackColor = color_foco
        End If
    End Sub
    Private Sub txt_posicionpantalla_menu_KeyPress(sender As Object, e As KeyPressEventArgs)
        ' compr returns the character to keep, and the returned value replaces the typed key.
        e.KeyChar = compr.textoSoloNumeros(e.KeyChar)
    End Sub
    Private Sub txt_pvp_KeyPress(sender As Object, e As KeyPressEventArgs)
        e.KeyChar = compr.textoNumericoDosDecimales(e.KeyChar, sender)
    End Sub
    Private Sub txt_impuesto_KeyPress(sender As Object, e As KeyPressEventArgs)
        e.KeyChar = compr.textoSoloNumeros(e.KeyChar)
    End Sub
    Private Sub txt_descuento_KeyPress(sender As Object, e As KeyPressEventArgs)
        e.KeyChar = compr.textoNumericoDosDecimales(e.KeyChar, sender)
    End Sub

    ''' <summary>
    ''' If the licence check fails on first display, the form shows the modal dialog, clears
    ''' _Instancia and closes itself once the dialog returns.
    ''' </summary>
    Private Sub Caja_n_caja_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If mostrarmodcaducado() = False Then
            Dim modcaduca As New frmModCaducado(conexion, dirbasedatosnuevodirectorio, miruta_bd, redimensionar, datosproducto)
            Dim resmodcadu As DialogResult = modcaduca.ShowDialog()
            _Instancia = Nothing
            Me.Close()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' A licence type of 3 returns True without checking dates; any other type returns the result
    ''' of util.ComprobarFechas.
    ''' </summary>
    Private Function mostrarmodcaducado() As Boolean
        Dim tipolic As String = util.ObtenerTipoLic

        Dim mostrar As Boolean
        mostrar = True
        If tipolic = 3 Then
            '************mostrar siempre que sea demo*****
        Else

            mostrar = util.ComprobarFechas(tipolic)
        End If
        Return mostrar
    End Function


    Private Sub ct_buscar_n_TextChanged(sender As Object, e As EventArgs)
        ' Filters the product grid again on every keystroke in the search box.
        Filtrar_DataGridView(ct_buscar_n.Text, "tbproductosfamiliamenu", grid_productos)
    End Sub

    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles Button2.Click, Button21.Click, Button22.Click, Button34.Click, Button35.Click, Button36.Click, Button23.Click, Button29.Click, Button30.Click, Button31.Click, Button12.Click, Button8.Click, Button7.Click, Button6.Click, Button18.Click, Button19.Click, Button20.Click
        ' Each listed button passes itself to EscribirTeclado.
        EscribirTeclado(sender)
    End Sub

    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
    End Sub

    Private Sub cmdQuitarImagen_Click(sender As Object, e As EventArgs) Handles cmdQuitarImagen.Click
        ' Clearing both the image and the Tag leaves no path to store for the family.
        picimagenfamiliamenu.Image = Nothing
        picimagenfamiliamenu.Tag = ""
    End Sub

End Class
