' Saves a textile product with its size and colour lines, and handles the form's colour, photo and
' panel controls. guardar_datos checks the form first. It then copies the chosen photo into the
' application's image folder and builds a delimited value string from the controls. Depending on
' accion, that string is inserted or updated. Finally it rewrites the product's size/colour lines,
' reloads the product grid and shows the product again. Validation stops at the first missing
' field, and change tracking only reacts while estoyModificando and habraCambios are both set.
Imports System.IO
Imports PanelTactil.Teclados
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Utilidades
Imports System.Math
Imports ProyectoServidor
Imports Util_Conexión
Imports UtilClaseProductos
Imports FacturacionElectronicaPV

Partial Public Class frm_ProductoTexTallaColor
    Inherits Form

#Region "INSERTAR / ACTUALIZAR / DESACTIVAR / ACTIVAR - BD"

    ''' <summary>
    ''' Returns True only when validation passes. Each value is appended to sql in a fixed order,
    ''' wrapped in comillas and followed by sep, so adding, removing or moving a line shifts every
    ''' later value.
    ''' </summary>
    Public Function guardar_datos() As Boolean
        Dim sql As String = ""
        Dim resul As Boolean = False

        If datosComunesCorrectos() Then

            ' Errors are ignored here, so a failed photo copy (for example, when no picture was
            ' chosen) still lets the product be saved.
            On Error Resume Next
            Dim filename As String = CStr(picImagen.Tag)
            Dim nombrefoto As String = Path.GetFileName(filename)

            FileCopy(filename, (Application.StartupPath & (Imagenes + nombrefoto)))
            On Error GoTo 0

            'Deletrear los datos del formulario a insertar en la tabla
            sql = sql & comillas & CStr(nProductoTC) + comillas & sep

            ' Quotes typed by the user are doubled, so they cannot close the quoted value early.
            sql = sql & comillas & txtcodigo.Text.Replace(comillas, comillas & comillas) & (comillas & sep)

            sql = sql & comillas & txtnombre.Text.Replace(comillas, comillas & comillas) & comillas & sep

            sql = sql & comillas & lblNomSeccion.Tag & comillas & sep
            sql = sql & comillas & lblNomProveedor.Tag & comillas & sep
            'DEPENDE DE LA ACTIVIDAD DEL NEGOCIO O PRODUCTOS QUE HAGA EN GRUPOS DE MARCAS DEJAR VACIO O NULL ACTIVO
            If cadenaActividades.ToUpper.Contains(p_Productos) Or cadenaActividades.ToUpper.Contains(p_Inmobiliaria_grupoViviendas) Or cadenaActividades.ToUpper.Contains(p_alquilerVehiculos) Or cadenaActividades.ToUpper.Contains(p_taller) Then
                ' Brand and season are only added for these activities, so the number of values in
                ' sql depends on cadenaActividades.
                sql = sql & comillas & IIf(IsNothing(cbMarca.SelectedValue), "", cbMarca.SelectedValue) & (comillas & sep)
                If (Not IsNothing(cbTemporada.SelectedValue)) Then
                    sql = sql & comillas & IIf(IsNothing(cbTemporada.SelectedValue), "", cbTemporada.SelectedValue) & (comillas & sep)
                Else
                    ' With no season selected, an empty quoted value keeps the following values in
                    ' place.
                    sql = sql & comillas & "" & (comillas & sep)
                End If

            End If


            sql = sql & comillas & txtCodProveedor.Text.Replace(comillas, comillas & comillas) & (comillas & sep)

            ' Fixed filler values: one empty literal followed by five campoVacio entries.
            sql = sql + "''" + sep + campoVacio + sep + campoVacio + sep + campoVacio + sep + campoVacio + sep + campoVacio + sep

            ' The checkbox is stored as -1 when checked and 0 when unchecked.
            If chMostrarEnCaja.Checked = True Then
                sql = sql & comillas & -1 & (comillas & sep)
            ElseIf chMostrarEnCaja.Checked = False Then
                sql = sql & comillas & 0 & (comillas & sep)
            End If


            ' picColor.Tag holds the ARGB integer text set by MostrarDialogoColor. Only the
            ' photo's file name is stored, not its folder.
            sql = sql & comillas & picColor.Tag & comillas & sep
            sql = sql & comillas & nombrefoto & comillas & sep

            ' A new product gets seven empty values plus today's short date. An edited one updates
            ' the row matched by obtenerWhere & buscar. For any other accion no product row is
            ' written, but the size/colour lines are still rewritten.
            If accion = Constantes.Alta Then

                sql = sql + "''" + sep + "''" + sep + "''" + sep + "''" + sep + "''" + sep + "''" + sep + "''" + sep + comillas + DateTime.Now.ToShortDateString + comillas
                bd.Insert_BD_Local(Tablas.TextilTallaColores, sql, cConex, modoServidor, "")

            ElseIf accion = Constantes.Modificar Then
                bd.Update_BD_Local(Tablas.TextilTallaColores, sql, cConex, modoServidor, obtenerWhere & buscar, True, TablaTextilTallaColores.CampoOrderBy)
            End If

            'COLORES Y TALLAS

            guardar_TallaColores()

            ' The grid is reloaded and then repositioned on nProductoTC, so MostrarProducto shows
            ' the product that was just saved.
            granPrincipal.cargarGridProductos(conexionOleDb, grid_Productos, cGridProdName, True, False, False, False, False)
            granPrincipal.BuscarEnGrid(nProductoTC, cConex, ConstantesVarGlobal.Conexion_DB_Local, TablaTextilTallaColores.Tabla, grid_Productos)


            MostrarProducto()
            resul = True
        End If
        Return resul

    End Function


    ''' <summary>
    ''' Deletes every existing size/colour line for nProductoTC and then inserts one row for each
    ''' ListaCT element, so the table ends up matching the list exactly. guardar_datos only reaches
    ''' this point after checking that ListaCT is not empty.
    ''' </summary>
    Sub guardar_TallaColores()

        Dim sql As String

        bd.GrabacionBD(LN.BorrarColTallaProductos & nProductoTC)


        For Each elemento In ListaCT


            sql = "(" & comillas & nProductoTC & comillas & sep

            sql = sql + comillas + elemento.IdCT + comillas + sep

            sql = sql + comillas + elemento.IdTalla + comillas + sep

            ' An empty price is saved as 0.
            sql = sql & comillas & IIf(elemento.Precio = "", 0, elemento.Precio) & comillas & sep

            sql = sql + comillas + elemento.IdColor + comillas + sep

            sql = sql + comillas + elemento.Color + comillas + sep

            sql = sql & comillas & elemento.Atributo & comillas & sep

            sql = sql & comillas & elemento.Canal & comillas & sep

            sql = sql & comillas & elemento.TotalStock & comillas & sep
            sql = sql & comillas & elemento.Clave & comillas & sep


            sql = sql & comillas & elemento.UltimoUsuario & comillas & sep

            bd.Insert_BD_Local(TablaTextilTallaColores.Tabla, sql, cConex, modoServidor, "")

        Next

    End Sub

    ''' <summary>
    ''' Marks the product as deactivated with a -1 flag in the size/colour table, removes its row
    ''' from the product table and reloads the grid.
    ''' </summary>
    Private Sub desactivarArticulo()
        Dim sql = LN.art_desactivado & (-1) & fincomillas

        bd.Update_BD_Local(Tablas.TextilTallaColores, sql, cConex, modoServidor, obtenerWhere & nProductoTC, True, TablaTextilTallaColores.CampoClave, "", "", conexionServidor)
        bd.Delete_BD_Local(TablaProductos.Tabla, cConex, modoServidor, obtenerWhere & nProductoTC)

        granPrincipal.cargarGridProductos(conexionOleDb, grid_Productos, cGridProdName, True, False, False, False, False)
        MostrarProducto()

    End Sub

#End Region

#Region "COMPROBACIONES DEL FORMULARIO"

    Private Function datosComunesCorrectos() As Boolean
        ' The tax is only checked when there is tax text and VeriFactu is both active and
        ' consented. CDbl throws on non-numeric text.
        If txtImpTC.Text.Length > 0 Then
            If granPrincipal.TieneActivadoVeriFactu(bd) AndAlso granPrincipal.ExisteConsentimientoVeriFactu(bd) Then
                Dim conex As New FacturacionElectronicaPV.ConexionNet(bd._conexion)
                If Not FuncionesComunes.ComprobarImpuesto(conex, CDbl(txtImpTC.Text), False) Then
                    Dim msg = MsgBox("El Impuesto " + txtImpTC.Text + " no es válido" & vbNewLine &
                                         "Ajústelo primero en Tiendas Virtuales - Códigos Verifactu" & vbNewLine &
                                         "Corríjalo y vuelva a intentarlo", MsgBoxStyle.Information, "DATOS INCORRECTOS")
                    Dim f = txtImpTC.Focus
                    Return False
                End If
            End If
        End If

        ' Checks run in this order: code, name, supplier, section, then the size/colour list. The
        ' first failure shows its message, focuses the field where there is one, and returns
        ' False.
        If txtcodigo.Text.Length > 0 Then
            If txtnombre.Text.Length > 0 Then
                If lblNomProveedor.Tag > -1 Then
                    If lblNomSeccion.Tag > -1 Then
                        If ListaCT.Count > 0 Then
                            Return True
                        Else
                            Dim msg = MsgBox("Tienes que rellenar los datos de colores y tallas", MsgBoxStyle.Information, SEA_ESTO)
                            ' When no sizes or colours are set, the colour panel opens directly so
                            ' the user can fill it.
                            muestraTallasColores(btcolores, Nothing)
                            Return False
                        End If
                    Else
                        Dim msg = MsgBox("Tienes que rellenar los datos de Sección", MsgBoxStyle.Information, SEA_ESTO)
                        Return False
                    End If
                Else

                    MsgBox("Tienes que rellenar los datos de Proveedor", MsgBoxStyle.Information, SEA_ESTO)
                    Return False
                End If
            Else
                Dim msg = MsgBox("Tienes que poner un nombre al producto", MsgBoxStyle.Information, SEA_ESTO)
                Dim f = txtnombre.Focus
                Return False
            End If
        Else
            Dim msg = MsgBox("Tienes que poner un código al producto", MsgBoxStyle.Information, SEA_ESTO)
            Dim f = txtcodigo.Focus
            Return False
        End If
    End Function

#End Region

    Private Sub btColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MostrarDialogoColor()
    End Sub
    Private Sub MostrarDialogoColor()
        Dim cd As New ColorDialog()

        If cd.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' The colour is kept as signed ARGB text; for example, opaque red is stored as -65536.
            Dim valor As String = CStr(cd.Color.ToArgb())

            If valor.Length > 0 Then
                picColor.Tag = valor
                picColor.BackColor = cd.Color
                lblEjemploColor.BackColor = cd.Color
                If estoyModificando = True Then
                    If habraCambios = True Then
                        ModoCambios()
                    End If
                End If

            End If
        End If

    End Sub

    Private Sub btfoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        BuscoFoto()

    End Sub
    Private Sub BuscoFoto()

        Dim ofd As New OpenFileDialog()
        ofd.Title = LN.SeleccionaFoto
        ofd.InitialDirectory = System.Windows.Forms.Application.StartupPath
        ' JPEG files are offered first, but any file type can be chosen.
        ofd.Filter = "Selecciona Foto (*.jpg)|*.jpg|All files (*.*)|*.*"
        ofd.FilterIndex = 1
        ofd.RestoreDirectory = True

        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Dim archivo_seleccionado As String = ofd.FileName

            If archivo_seleccionado.Length > 0 Then
                ' Files over 100 KB are rejected and the picture stays unchanged.
                If comprobarTamanoArchivo(archivo_seleccionado) Then
                    picImagen.Tag = archivo_seleccionado
                    picImagen.Load(archivo_seleccionado)

                    If estoyModificando = True Then
                        If habraCambios = True Then
                            ModoCambios()
                        End If
                    End If
                Else
                    MsgBox(Fotos.tamanoMayor & UpdFoto.limite100k, MsgBoxStyle.Information, Formatos.Error)
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' True when getTamFile reports 100 or less. For example, 102400 bytes gives 100.0 and passes,
    ''' while 103000 bytes gives 100.59 and fails.
    ''' </summary>
    Private Function comprobarTamanoArchivo(ByVal path As String) As Boolean

        Dim resul As Boolean = False

        Dim getSize As Double
        getSize = Me.getTamFile(path)

        If getSize <= 100 Then
            resul = True
        End If

        Return resul
    End Function

    ''' <summary>
    ''' Returns the size in KB rounded to two decimals. A missing file returns 0, which
    ''' comprobarTamanoArchivo accepts.
    ''' </summary>
    Function getTamFile(ByVal path As String) As Double
        Dim file As FileInfo = New FileInfo(path)
        'Deteccion si el archivo existe.
        If file.Exists Then
            Return Math.Round(file.Length / 1024, 2)
        Else
            Return 0
        End If
    End Function

    Private Sub txtCodProv_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim com As New Comprobaciones
        ' Each key is passed through the numeric filter, which also takes the decimal separator
        ' into account.
        e.KeyChar = com.textoNumerico(e.KeyChar, sender, separadorDecimal)

    End Sub
    Private Sub txtCodProveedor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        'este codigo me vale para cuando la extensa comprobacion de numerico no es valida y hay que hacer una mas simple.

        Dim com As New Comprobaciones
        ' A simpler filter that only lets digits through.
        e.KeyChar = com.textoSoloNumeros(e.KeyChar)
    End Sub


    ''' <summary>
    ''' Shared change handler: it only switches to change mode while editing and when changes are
    ''' tracked.
    ''' </summary>
    Private Sub Objeto_cambios(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If estoyModificando = True Then
            If habraCambios = True Then
                ModoCambios()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Hides both frames, closes the price panel, places the colour frame where Panel1 sits and
    ''' hides Panel1, so only one panel shows at a time.
    ''' </summary>
    Private Sub muestraTallasColores(ByVal sender As System.Object, ByVal e As System.EventArgs)

        frTallas.Visible = False
        frColores.Visible = False

        btCerrarPrecios_Click(btCerrarPrecios, Nothing)

        frColores.Location = Panel1.Location

        frColores.Visible = True

        Panel1.Visible = False
        AvisosNuevoCatalogoVariado(2)
    End Sub

    ''' <summary>
    ''' Same switch as muestraTallasColores, but it shows the sizes frame and passes 3 instead of 2
    ''' to AvisosNuevoCatalogoVariado.
    ''' </summary>
    Private Sub muestraTallas(ByVal sender As System.Object, ByVal e As System.EventArgs)

        frTallas.Visible = False
        frColores.Visible = False

        btCerrarPrecios_Click(btCerrarPrecios, Nothing)

        frTallas.Location = Panel1.Location

        frTallas.Visible = True

        Panel1.Visible = False
        AvisosNuevoCatalogoVariado(3)
    End Sub

End Class
