' Edit logic of the menu-family form: it reads and writes the TbFamiliasMenu and
' TbFamiliasMenuItems tables through Datos, checks the edit fields, and handles the buttons and
' the product grid. Form-level state ties the handlers together. Modo switches between "Alta" and
' "Navegacion", and NivelCodigo, set by the three level buttons, decides which level a
' double-clicked product goes into. lblCodFamilia.Tag holds the current family code used for the
' duplicate check, the level update and the delete. The chosen color and image are kept in
' rutacolorseleccionado and the picture box Tag, and previewed on btnNuevaFamilia.
Imports FacturacionElectronicaPV

Partial Public Class frmMenuFast
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns the next family code as the highest CodFamiliamenu plus one, so a maximum of 7 gives
    ''' 8; on an empty table MAX yields NULL, which is mapped to 0, so the first code is 1.
    ''' </summary>
    Public Function ObtenerCodigo() As Long
        ' Starts at 1 so the result is still 1 if the reader returns no row at all.
        Dim Cod As Long = 1
        Dim Sql As String

        Sql = "select Max(CodFamiliamenu) as MaxCodigo from TbFamiliasMenu"

        Dim dr As DataTableReader
        dr = Datos.ConsultaBD_DataTableReader(Sql)
        If dr.Read Then
            'si leyo codigo es que hay
            Cod = IIf(IsDBNull(dr("MaxCodigo")), 0, dr("MaxCodigo")) + 1
        End If
        dr.Close()

        Return Cod

    End Function

    ''' <summary>
    ''' Returns True when a field is wrong and False when everything passes; each failure shows a
    ''' message and moves focus to the box at fault.
    ''' </summary>
    Private Function Validar() As Boolean

        Dim MalCampos As Boolean = False

        If ConImpuesto = True Then
            If txt_impuesto.Text.Length > 0 Then
                'compruebo y actualizo los impuestos de articulos
                If AccesoInternet.TestInternet(Datos) AndAlso AccesoInternet.TestConexion(Datos) Then
                    Dim cnet As New ConexionNet(Datos._conexion)
                    If FuncionesComunes.ComprobarImpuesto(cnet, If(IsNumeric(txt_impuesto.Text), CDbl(txt_impuesto.Text), 0), False) = False Then
                        Dim res As MsgBoxResult
                        res = MsgBox("No existe ningun impuesto configurado con el valor: " & txt_impuesto.Text &
                                         vbCrLf & "Debe acceder a la configuración de impuestos e insertarlo." &
                                         vbCrLf &
                                         vbCrLf &
                                         vbCrLf & "O bien puede marcar opción para heredar impuesto de la familia superior.",
                                         MsgBoxStyle.Information, "Error proceso")
                        txt_impuesto.Focus()
                        ' Returns at once on a tax failure, so the name, position and description
                        ' checks are not run.
                        Return True

                    End If
                End If
            End If
        End If

        If txt_nombre_menu.Text.Length > 0 Then
            ' Position and numeric description are required only when NivelActual is above zero.
            If NivelActual > 0 Then
                If txt_posicionpantalla_menu.Text.Length > 0 Then
                    ' A filled description is the passing case, so this branch is empty and
                    ' MalCampos stays False.
                    If txt_descripcionnumerica_menu.Text.Length > 0 Then

                    Else
                        MsgBox("Añade una descripción numerica.", MsgBoxStyle.Information, Caption)
                        txt_descripcionnumerica_menu.Focus()
                        MalCampos = True
                    End If
                Else
                    Dim res As MsgBoxResult
                    res = MsgBox("Añade una posición de pantalla.", MsgBoxStyle.Information, Caption)
                    MalCampos = True
                    txt_posicionpantalla_menu.Focus()
                End If
            Else
                ' A level of zero or below is not rejected but raised to 1, and the form passes
                ' validation.
                Me.NivelActual = 1
            End If
        Else
            Dim res As MsgBoxResult
            res = MsgBox("Añade un nombre.", MsgBoxStyle.Information, Caption)
            MalCampos = True
            txt_nombre_menu.Focus()
        End If
        Return MalCampos

    End Function

    ''' <summary>
    ''' True when any family row already has the typed numeric description; single quotes are
    ''' doubled so the text stays inside the SQL literal.
    ''' </summary>
    Private Function existeFamilia() As Boolean

        Dim Sql As String
        existeFamilia = False

        Sql = "select * From TbFamiliasMenu where desnumerica = '" & txt_descripcionnumerica_menu.Text.Replace("'", "''") & "'"
        Dim dr As DataTableReader
        dr = Datos.ConsultaBD_DataTableReader(Sql)
        If dr.Read Then
            'si leyo codigo es que hay
            existeFamilia = True
        End If
        dr.Close()

    End Function

    ''' <summary>
    ''' True when the product already sits in that family at that level; the notice is shown here,
    ''' so callers only need to stop.
    ''' </summary>
    Public Function existeProducto(codFamilia As Long, codProducto As Long, nivel As Long) As Boolean
        existeProducto = False

        Dim Sql As String

        Sql = "select * From TbFamiliasMenuItems where Botonera = " & codFamilia & " and codproducto = " & codProducto & " and NivelFamilia = " & nivel

        Dim dr As DataTableReader
        dr = Datos.ConsultaBD_DataTableReader(Sql)
        If dr.Read Then
            'si leyo codigo es que hay
            existeProducto = True
            MsgBox("El producto " & " ya se encuentra en la familia " & vbCrLf &
                        "Ya no lo agregaremos para no duplicar el producto",
                         MsgBoxStyle.OkOnly)
        End If
        dr.Close()

    End Function

    ''' <summary>
    ''' Column 0 of the grid holds the article id and column 1 its name; header clicks give RowIndex
    ''' -1 and are ignored.
    ''' </summary>
    Private Sub grid_productos_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        If e.RowIndex > -1 Then
            Dim fila As Integer = e.RowIndex
            Dim IdArticulo As String = Me.grid_productos.Rows(fila).Cells(0).Value.ToString
            Dim Articulo As String = Me.grid_productos.Rows(fila).Cells(1).Value.ToString
            Dim cod As Integer
            Dim sql As String = ""

            ' On a duplicate the message was already shown inside existeProducto, so nothing is
            ' inserted.
            If existeProducto(Me.lblCodFamilia.Tag, IdArticulo, NivelCodigo) = True Then
                'veo si ya habia metido producto en el mismo nivel de familia
                ' se mostrará el mensaje de error
                Exit Sub
            End If

            ' NivelCodigo picks the level: 1 first course, 2 second, 3 dessert; each inserts a row
            ' with that level and reloads the matching list, and any other value inserts nothing.
            If NivelCodigo = 1 Then
                cod = 1
                ' The row is passed to Insert_BD_Local as a "column = 'value'," list.
                sql = "Botonera = '" & IDBotonera & "',"
                sql += "CodProducto = '" & IdArticulo & "',"
                sql += "NivelFamilia = '" & cod & "',"
                Datos.Insert_BD_Local("TbFamiliasMenuItems", sql, "", False, "")
                'actualizo el grid
                cargarproductosprimer(IDBotonera)
            Else
                If NivelCodigo = 2 Then
                    cod = 2
                    sql = "Botonera = '" & IDBotonera & "',"
                    sql += "CodProducto = '" & IdArticulo & "',"
                    sql += "NivelFamilia = '" & cod & "',"
                    Datos.Insert_BD_Local("TbFamiliasMenuItems", sql, "", False, "")
                    'actualizo el grid
                    cargarproductossegundo(IDBotonera)
                Else
                    If NivelCodigo = 3 Then
                        cod = 3
                        sql = "Botonera = '" & IDBotonera & "',"
                        sql += "CodProducto = '" & IdArticulo & "',"
                        sql += "NivelFamilia = '" & cod & "',"
                        Datos.Insert_BD_Local("TbFamiliasMenuItems", sql, "", False, "")
                        'actualizo el grid
                        cargarproductospostre(IDBotonera)
                    End If
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Enters "Alta" mode and unlocks the fields for a new family.
    ''' </summary>
    Private Sub btnNuevaFamilia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Modo = "Alta"
        habilitardatos()
        ModoCambios()
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Modo = "Navegacion"
        deshabilitardatos()
        ModoNavegacion()

    End Sub

    ''' <summary>
    ''' The levels are saved before the buttons are reset and the fields locked again.
    ''' </summary>
    Private Sub btnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        GuardarNiveles()

        ModoNavegacion()
        ColorearBotones()
        deshabilitardatos()

    End Sub

    ''' <summary>
    ''' Writes the product count and level text of the three sections to the TbFamiliasMenu row
    ''' whose NumBotonera is lblCodFamilia.Tag; empty boxes are stored as empty strings and quotes
    ''' are doubled.
    ''' </summary>
    Public Sub GuardarNiveles()

        Dim sql As String

        sql = "ArticulosPrimer='" & IIf(txtNumProd1.Text.Length < 1, "", txtNumProd1.Text.Replace("'", "''")) & "',"
        sql += "ArticulosSegundo='" & IIf(txtNumProd2.Text.Length < 1, "", txtNumProd2.Text.Replace("'", "''")) & "',"
        sql += "ArticulosPostre='" & IIf(txtNumProd3.Text.Length < 1, "", txtNumProd3.Text.Replace("'", "''")) & "',"
        sql += "NivelPrimer='" & IIf(Me.txtNivel1.Text.Length < 1, "", txtNivel1.Text.Replace("'", "''")) & "',"
        sql += "NivelSegundo='" & IIf(Me.txtNivel2.Text.Length < 1, "", txtNivel2.Text.Replace("'", "''")) & "',"
        sql += "NivelPostre='" & IIf(Me.txtNivel3.Text.Length < 1, "", txtNivel3.Text.Replace("'", "''")) & "',"

        Dim res As Integer
        res = Datos.Update_BD_Local("TbFamiliasMenu", sql, "", False, "NumBotonera = " & Me.lblCodFamilia.Tag & "", False, "", "", "", -1L)

    End Sub

    ''' <summary>
    ''' All three level buttons are reset before the clicked one is highlighted, so only one appears
    ''' selected; level 1 sends double-clicked products to the first-course list.
    ''' </summary>
    Private Sub bt_anadir_primero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ColorearBotones()
        NivelCodigo = 1
        sender.BackColor = General.ObtenerColor_Foco
    End Sub

    Private Sub bt_anadir_segundo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ColorearBotones()
        NivelCodigo = 2
        sender.BackColor = General.ObtenerColor_Foco
    End Sub

    Private Sub bt_anadir_postre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ColorearBotones()
        NivelCodigo = 3
        sender.BackColor = General.ObtenerColor_Foco
    End Sub

    ''' <summary>
    ''' Restores the default background on the three level buttons, clearing the selection
    ''' highlight.
    ''' </summary>
    Public Sub ColorearBotones()
        bt_anadir_primero.BackColor = General.ObtenercolorFondoBoton
        bt_anadir_segundo.BackColor = General.ObtenercolorFondoBoton
        bt_anadir_postre.BackColor = General.ObtenercolorFondoBoton
    End Sub

    ''' <summary>
    ''' The chosen color is kept as its ARGB integer in text form, so opaque red becomes "-65536",
    ''' and is shown on the clicked button and the preview button.
    ''' </summary>
    Private Sub btnSelectColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim cdg As New ColorDialog
        If cdg.ShowDialog() = DialogResult.OK Then
            Dim colorSeleccionado As String = cdg.Color.ToArgb

            If colorSeleccionado.Length > 0 Then
                'muestro color en el botón seleccionado
                sender.Text = colorSeleccionado
                sender.BackColor = cdg.Color
                btnNuevaFamilia.BackColor = cdg.Color
                rutacolorseleccionado = colorSeleccionado
            End If
        End If

    End Sub

    ''' <summary>
    ''' Lets the user pick an image, starting in the Imagenes folder under the application path;
    ''' only files that pass pesoArchivocorrecto are used.
    ''' </summary>
    Private Sub bt_imagen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        Dim openFD As New OpenFileDialog

        openFD.Title = "Selecciona archivo"
        openFD.InitialDirectory = Application.StartupPath + "\Imagenes\"
        openFD.Filter = "archivos de Images ...|*.JPG;*.JPEG;*.GIF;*.PNG|Todos los archivos (*.*)|*.*"
        openFD.FilterIndex = 1
        openFD.RestoreDirectory = True

        If openFD.ShowDialog() = DialogResult.OK Then
            Dim nombre_archivo As String
            nombre_archivo = openFD.FileName

            If nombre_archivo.Length > 0 Then
                If nombre_archivo.Length > 0 Then

                    If pesoArchivocorrecto(nombre_archivo) = True Then
                        'cargo imagen
                        Me.picimagenfamiliamenu.Tag = nombre_archivo
                        Me.picimagenfamiliamenu.Load(nombre_archivo)

                        ' A copy scaled to the preview button's size is made and the original
                        ' bitmap disposed, so the button shows the image fitted to its bounds.
                        Dim f As Bitmap = New Bitmap(nombre_archivo)
                        Dim f2 As Bitmap = New Bitmap(CType(f, Image), btnNuevaFamilia.Width, Me.btnNuevaFamilia.Height)
                        f.Dispose()
                        Me.btnNuevaFamilia.Image = CType(f2, Image)
                    Else
                        Dim res As MsgBoxResult
                        res = MsgBox("Image supera los 50kb." & vbCrLf & "Debera elegir una imagen de menos de 50kb.", MsgBoxStyle.Information, "Imagen")
                    End If

                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Accepts files up to 50 KB as measured by getTamFile: 51,200 bytes gives 50 and passes,
    ''' 51,300 bytes gives 50.1 and is rejected; a missing file measures 0 and passes.
    ''' </summary>
    Private Function pesoArchivocorrecto(nombrearchivo As String) As Boolean

        pesoArchivocorrecto = False
        If getTamFile(nombrearchivo) <= 50 Then
            pesoArchivocorrecto = True
        End If

    End Function

    ''' <summary>
    ''' Size in KB as bytes divided by 1024, rounded to two decimals; returns 0 when the file does
    ''' not exist.
    ''' </summary>
    Function getTamFile(ByVal path As String) As Double
        Dim fileinfo As New IO.FileInfo(path)
        Dim lenght As Double 'Donde se va a guardar el tamaño del archivo 
        If fileinfo.Exists = True Then 'Compruebo que exista el archivo
            lenght = fileinfo.Length / 1024          'Si existe guardo su tamaño en la variable
            Return Math.Round(lenght, 2)                'Lo convierto a KB y lo redondeo a 2 decimales 
        Else
            Return 0
        End If
    End Function


    ''' <summary>
    ''' Records the control as the active one, highlights it and selects its text; sender is
    ''' late-bound, so it must be a control that has SelectAll.
    ''' </summary>
    Private Sub txt_FocusGot(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GetActiveControl = sender
        sender.BackColor = General.ObtenerColor_Foco
        sender.SelectAll()

    End Sub

    ''' <summary>
    ''' Restores the normal text-box background when focus leaves.
    ''' </summary>
    Private Sub txt_Desenfocado(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sender.BackColor = General.ObtenercolorTextBox
    End Sub

    ''' <summary>
    ''' With a "Free" license only the expired-module dialog is shown and nothing is deleted.
    ''' </summary>
    Private Sub btnELiminarFamilia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim TipoLic As String = Licencias.ObtenerTipoLic()
        If TipoLic = "Free" Then
            Dim ki As New Avisos.frmModCaducado(conn, _ncargo, _nombreUsuario, redimensionar, _idUsuario)
            Dim res = ki.ShowDialog()
        Else

            Dim res As MsgBoxResult
            Dim res2 As String
            Dim Sql As String = ""

            ' CodBotonera is set to -1 on every delete attempt under other licenses, before the
            ' family is checked.
            CodBotonera = -1

            Sql += "Botonera = '" & CodBotonera & "',"

            ' Family code 1 is the main family and can never be deleted here.
            If lblCodFamilia.Tag = 1 Then
                res = MsgBox("No se puede eliminar la familia principal.", MsgBoxStyle.OkOnly)
            Else
                res2 = MsgBox("Desea eliminar la familia " & NombreFamilia & "?", MsgBoxStyle.OkCancel)
                ' OK returns 1 from MsgBox, so Cancel leaves everything in place.
                If res2 = 1 Then
                    res = MsgBox("Familia " & NombreFamilia & " eliminada.", MsgBoxStyle.OkOnly)
                    ' The family row is removed by NumBotonera and then all its items by Botonera
                    ' with the same code, before the form returns to its initial screen.
                    Datos.Delete_BD_Local("TbFamiliasMenu", "", False, "NumBotonera = " & lblCodFamilia.Tag & "")
                    Datos.Delete_BD_Local("TbFamiliasMenuItems", "", False, "Botonera = " & lblCodFamilia.Tag & "")
                    PantallaInicial()
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Mirrors the typed name into the preview label and the "Menu:" header as the user types.
    ''' </summary>
    Private Sub txt_nombre_menu_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        lblNuevaFamilia.Text = txt_nombre_menu.Text
        Label6.Text = "Menu: " & txt_nombre_menu.Text
    End Sub

End Class
