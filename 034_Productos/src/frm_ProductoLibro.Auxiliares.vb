' Supports a product editing form with validation, colour and image selection, margin calculation,
' barcode loading and deletion, and a licence check that can close the form as soon as it appears.
' Colour, image and margin changes pass through one gate: ModoCambios runs only while
' activarControlCambios and cambioRealizado are both True. Database calls all reuse BD_Local
' together with codEmpresa and usarWhereCodEmpresa, which decide whether writes and deletes are
' filtered by company. The shared frmStock reference is cleared on every close path, including the
' forced close after a failed licence check.
Imports System.Data.OleDb

Imports Utilidades
Imports System.IO
Imports FacturacionElectronicaPV

Partial Public Class frm_ProductoLibro
    Inherits System.Windows.Forms.Form

    Private objPrincipal As Principal
    Private conn As OleDbConnection
    Private miConfiguracion As Utilidades.Redimensionar
    Private colorearControles As Utilidades.Colorear
    Private rutaICO As String
    Private pathFicheroXML As String
    Private tpvSeleccionado As String
    ''' <summary>
    ''' Shared across all instances of the form, and set to Nothing both in FormClosing and when the
    ''' licence check closes the form.
    ''' </summary>
    Private Shared frmStock As frm_ProductoLibro
    Private UtilesVarios As Utilidades.Utilidades1
    ''' <summary>
    ''' cambioRealizado and activarControlCambios must both be True before a colour, image or margin
    ''' edit calls ModoCambios.
    ''' </summary>
    Private cambioRealizado As Boolean
    Private activarControlCambios As Boolean
    ''' <summary>
    ''' Passed with codEmpresa to every BD_Local write and delete to decide whether the company
    ''' filter is applied.
    ''' </summary>
    Private usarWhereCodEmpresa As Boolean
    Private codEmpresa As String
    Private BD_Local As Utilidades.ConexionBD
    ''' <summary>
    ''' Maximum code length handed to the numeric key filter in comprobarSoloNumeros.
    ''' </summary>
    Private tam_Caracteres_Codigo_Producto As Integer
    Private idSecundario As Long
    Private tabla_grid_Productos As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' Refilled from scratch by CargarCodBarras, so it holds only the barcodes of the product
    ''' loaded last.
    ''' </summary>
    Private listaCodBarras_BD As List(Of CodigoBarrasProducto)

    Private Sub BorrarCodigosProducto()
        ' Builds the value from a constant, the number -1 and the extension ".jpg", for example
        ' constant & "-1.jpg".
        Dim valor As String = Constantes.Verifactu.Verde & -1 & ".jpg"

        ' The product's row is updated first, then all of its barcode rows are deleted, and only
        ' then is the grid reloaded, so the grid and MostrarProducto see both changes.
        BD_Local.Update_BD_Local(Constantes.TP_TotalDoc.Campo, valor, codEmpresa, usarWhereCodEmpresa, "WHERE id_Producto = " & idProducto, True, Constantes.TP_TotalDoc.Campo, "", "", idSecundario)
        BD_Local.Delete_BD_Local(Constantes.TBT_ArticulosCodBarras.Tabla, codEmpresa, usarWhereCodEmpresa, "WHERE " & Constantes.TBT_ArticulosCodBarras.IDProducto & " = " & idProducto)

        objPrincipal.cargarGridProductos(conn, grid_Productos, tabla_grid_Productos, False, False, False, True, True)
        MostrarProducto()
    End Sub


    ''' <summary>
    ''' Returns True only when every check passes; on the first failure it shows a message, moves
    ''' focus to the offending control and returns False.
    ''' </summary>
    Private Function ComprobarFormulario() As Boolean

        If Me.txtImpuesto.Text.Length > 0 Then
            'Comprobar que no exita el impuesto que el usuario a indicado.
            If (objPrincipal.TieneActivadoVeriFactu(BD_Local) AndAlso objPrincipal.ExisteConsentimientoVeriFactu(BD_Local)) Then
                Dim conInternet As New FacturacionElectronicaPV.ConexionNet(BD_Local._conexion)

                If (Not FacturacionElectronicaPeru.FuncionesComunes.ComprobarImpuesto(conInternet, Me.txtImpuesto.Text, False)) Then
                    Dim a As MsgBoxResult = MsgBox("El tipo de impuesto " & Me.txtImpuesto.Text & " no existe en el programa. Debe de crear el ipuesto antes de guardar el producto.", MsgBoxStyle.Information, "Atención!!")

                    Me.txtImpuesto.Focus()

                    Return False
                End If
            End If
        End If



        ' Required fields are checked in a fixed order (code, name, price, tax, supplier,
        ' section), so the user is told about one missing field at a time.
        If txtcodigo.Text.Length > 0 Then
            If txtnombre.Text.Length > 0 Then
                If txtPrecio.Text.Length > 0 Then
                    If txtImpuesto.Text.Length > 0 Then
                        If cbProveedor.SelectedIndex > -1 Then
                            If cbSeccion.SelectedIndex > -1 Then
                                Return True
                            Else
                                Dim a As MsgBoxResult = MsgBox("Debe especificar la sección del producto.", MsgBoxStyle.Information, "Atención!!")
                                Me.cbSeccion.Focus()

                                Return False
                            End If

                        Else
                            Dim a As MsgBoxResult = MsgBox("Debe especificar el proveedor del producto.", MsgBoxStyle.Information, "Atención!!")
                            Me.cbProveedor.Focus()

                            Return False
                        End If
                    Else

                        MsgBox("Debe especificar el impuesto del producto.", MsgBoxStyle.Information, "Atención!!")

                        Me.txtImpuesto.Focus()

                        Return False

                    End If
                Else
                    Dim a As MsgBoxResult = MsgBox("Debe especificar un precio para el producto.", MsgBoxStyle.Information, "Atención!!")
                    Me.txtPrecio.Focus()

                    Return False
                End If
            Else
                Dim a As MsgBoxResult = MsgBox("Debe especificar el nombre.", MsgBoxStyle.Information, "Atención!!")
                Me.txtnombre.Focus()

                Return False
            End If
        Else
            MsgBox("Debe especificar un código para el producto.", MsgBoxStyle.Information, "Atención!!")
            Me.txtcodigo.Focus()

            Return False
        End If
    End Function


    Private Sub btnColor_Click(sender As Object, e As EventArgs)
        Me.CambiarColor()
    End Sub


    Private Sub CambiarColor()
        Dim colores As New ColorDialog
        If colores.ShowDialog = DialogResult.OK Then
            Dim numColor As String

            ' ToArgb returns an Integer that is implicitly converted to its decimal text, for
            ' example opaque red gives "-65536".
            numColor = colores.Color.ToArgb()

            'La propiedad argb del objeto color devuelve si el color es totalmente trasparente, 0 es totalmente trasparente 255  es solido el color.
            'Para el resto de colores nos devuelve el número del color correspondiente. Ej, rojo, verde, negro, azul_ siempre nos devolverá el mismo número.
            If numColor.Length > 0 Then

                ' Tag keeps the ARGB text, while the two controls below only show the colour.
                Me.picColor.Tag = numColor

                Me.picColor.BackColor = colores.Color
                Me.lblEjemploColor.BackColor = colores.Color

                If Me.activarControlCambios = True Then
                    If Me.cambioRealizado = True Then
                        Me.ModoCambios()
                    End If
                End If


            End If
        Else
            'cancelado
        End If
    End Sub

    Private Sub btnFoto_Click(sender As Object, e As EventArgs)
        Me.CargarFoto()
    End Sub

    Private Sub CargarFoto()
        Dim rutaImagen As New OpenFileDialog

        ' Mensaje a mostrar en el explorador de archivos
        rutaImagen.Title = "Buscar imagen del producto"

        ' Directorio inicial
        rutaImagen.InitialDirectory = Application.StartupPath

        ' Filtramos para que no busque otro tipo de archivos
        rutaImagen.Filter = "Archivos de imagen |*.jpg; *.jpeg; *.gif; *.png; *.bmp"

        ' Establecemos que filtro vamos a usar de los que indicamos anteriormente
        rutaImagen.FilterIndex = 1

        ' Restauramos el directorio
        rutaImagen.RestoreDirectory = True

        Dim pathImagen As String

        If rutaImagen.ShowDialog = DialogResult.OK Then

            pathImagen = rutaImagen.FileName

            ' Si el usuario eligio alguna imagen cargamos el path/imagen
            If pathImagen.Length > 0 Then

                ' A file that fails the size check is not loaded, and the previous image and Tag
                ' are kept.
                If Me.esImagenCorrecta(pathImagen) = True Then
                    ' Tag holds the selected file path; cmdQuitarImagen resets it to an empty
                    ' string.
                    Me.picImagen.Tag = pathImagen
                    Me.picImagen.Load(pathImagen)

                    If Me.activarControlCambios = True Then
                        If Me.cambioRealizado = True Then
                            Me.ModoCambios()
                        End If
                    End If
                Else
                    Dim a As MsgBoxResult = MsgBox("El tamaño máximo de la imagen del producto debe ser de 100 Kb", MsgBoxStyle.Information, "Aviso")
                End If

            End If
        Else
            'Cancelado: se mantiene la imagen actual.
        End If
    End Sub

    Private Function esImagenCorrecta(ByVal ruta_imagen As String) As Boolean
        Dim correcto As Boolean

        correcto = False

        ' The limit is 100 after rounding, so 102405 bytes (100.0049 KB, rounded to 100) is
        ' accepted and 102500 bytes (100.1 KB) is rejected.
        If Me.getTamFile(ruta_imagen) <= 100 Then
            correcto = True
        End If

        Return correcto
    End Function

    Function getTamFile(path As String) As Double

        'creamos el objeto
        Dim FI As New FileInfo(path)

        'Si existe el archivo devolvemos su tamaño en Kb, si no 0
        If FI.Exists Then
            ' Bytes are divided by 1024 and rounded to two decimals, for example 51200 bytes gives
            ' 50.
            Return Math.Round((FI.Length / 1024), 2)
        Else
            ' A path that does not exist reports 0 KB, which esImagenCorrecta treats as within the
            ' limit.
            Return 0
        End If

    End Function

    Private Sub comprobarSoloNumeros(sender As Object, e As KeyPressEventArgs)

        Dim util As New Utilidades.Comprobaciones

        ' The character returned by textoNumerico replaces the key the user pressed, and the
        ' allowed length is tam_Caracteres_Codigo_Producto.
        e.KeyChar = util.textoNumerico(e.KeyChar, sender, tam_Caracteres_Codigo_Producto)
    End Sub

    Private Sub soloNumeros(sender As Object, e As KeyPressEventArgs) Handles txtNroPag.KeyPress
        Dim util As New Utilidades.Comprobaciones
        ' Same replacement approach as comprobarSoloNumeros, but with no length limit passed.
        e.KeyChar = util.textoSoloNumeros(e.KeyChar)
    End Sub

    Private Sub CalcularMargen(sender As Object, e As EventArgs)
        ' Appending "" turns a Nothing Text into an empty string, so the margin is recalculated
        ' only when both price and cost hold text.
        If Me.txtCoste.Text & "" <> "" And Me.txtPrecio.Text & "" <> "" Then
            ' The two strings are converted to numbers by late binding using the current culture,
            ' for example price "12.50" minus cost "8" gives 4.5, shown as "4.50".
            Me.txtmargen.Text = FormatNumber(CDbl(Me.txtPrecio.Text - Me.txtCoste.Text), 2)
        End If

        If Me.activarControlCambios = True Then
            If Me.cambioRealizado = True Then
                Me.ModoCambios()
            End If
        End If
    End Sub

    Private Sub ComprobarCambio(sender As Object, e As EventArgs)

        If Me.activarControlCambios = True Then
            If Me.cambioRealizado = True Then
                Me.ModoCambios()
            End If
        End If
    End Sub

    Private Sub CargarCodBarras()
        ' Clearing first means repeated loads never duplicate entries.
        Me.listaCodBarras_BD.Clear()

        'Metemos en esta lista los codigos de barras del producto. Nos servira después para poder borrar los codigos de barras.

        Dim reader As DataTableReader
        Dim codBarras As String = "SELECT * FROM CodigosBarras_Articulos WHERE id_Producto = " & idProducto & ""

        reader = BD_Local.ConsultaBD_DataTableReader(codBarras)
        Dim cb As CodigoBarrasProducto


        While reader.Read
            'Rellenamos la clase con los datos obtenidos en la BD local.
            cb = New CodigoBarrasProducto
            ' Null text columns become "" and null numeric columns become 0.
            cb.codigoBarras = IIf(IsDBNull(reader("codigoBarras")), "", reader("codigoBarras"))
            cb.tipoCodigo = IIf(IsDBNull(reader("tipoCodigo")), "", reader("tipoCodigo"))
            ' The product id comes from the form, not from the row, and proveedor is left unset.
            cb.idProducto = idProducto
            cb.nombre = IIf(IsDBNull(reader("nombre")), "", reader("nombre"))
            cb.precio = IIf(IsDBNull(reader("precio")), 0, reader("precio"))
            cb.coste = IIf(IsDBNull(reader("coste")), 0, reader("coste"))
            cb.impuesto = IIf(IsDBNull(reader("impuesto")), 0, reader("impuesto"))
            cb.margen = IIf(IsDBNull(reader("margen")), 0, reader("margen"))
            cb.unidades = IIf(IsDBNull(reader("unidades")), 0, reader("unidades"))
            cb.descripcion = IIf(IsDBNull(reader("descripcion")), "", reader("descripcion"))
            Me.listaCodBarras_BD.Add(cb)
        End While

    End Sub

    Private Sub cmdBuscar_ControlRemoved(sender As Object, e As ControlEventArgs) Handles cmdBuscar.ControlRemoved

    End Sub

    'Comprobaciones para la configuración regional.
    Private Sub ConfiguraciónRegionalToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ' Opens non-modally with the same connection, icon path, XML path, resize settings and
        ' terminal as this form.
        Dim configRegional As ConfRegional.frm_Principal = New ConfRegional.frm_Principal(conn, rutaICO, pathFicheroXML, miConfiguracion, tpvSeleccionado)
        configRegional.Show()

    End Sub

    Private Sub frm_ProductoLibro_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' When the licence check fails, a modal notice is shown before the shared reference is
        ' cleared and the form is closed.
        If comprobarTipoLicencia() = False Then
            Dim frm As New Avisos.frmModCaducado(conn, rutaICO, pathFicheroXML, miConfiguracion, tpvSeleccionado)
            Dim r As DialogResult = frm.ShowDialog()

            frmStock = Nothing

            Me.Close()
        End If
    End Sub

    Private Function comprobarTipoLicencia() As Boolean
        Dim tipo_lic As String = UtilesVarios.ObtenerTipoLic
        Dim res As Boolean = True
        ' tipo_lic is a String compared with the number 3 through implicit conversion; for type 3
        ' the date check is skipped and True is returned.
        If tipo_lic <> 3 Then res = UtilesVarios.ComprobarFechas(tipo_lic)
        Return res
    End Function

    Private Sub grid_Codigos_CellClick(sender As Object, e As DataGridViewCellEventArgs)
        'Obtenemos la posición del panel fr_NuevoCodigo_2. Esto se utilizara para posicionar la ventana que nos ayudara a borrar el codigo de barras.
        Dim coordenadas As Point

        ' Clicks on an empty grid do nothing, because CurrentRow is read only when rows exist.
        If Me.grid_Codigos.RowCount > 0 Then
            ' The screen position is the form's Top/Left plus the offsets of the two nested
            ' panels, with 23 added to the vertical position, so the dialog opens over
            ' fr_NuevoCodigo_2 at its size.
            coordenadas.Y = Me.Top + fr_NuevoCodigo.Top + fr_NuevoCodigo_2.Top + 23
            coordenadas.X = Me.Left + fr_NuevoCodigo.Left + fr_NuevoCodigo_2.Left


            Dim tam As Size
            tam = Me.fr_NuevoCodigo_2.Size


            'Iniciamos la ventana que nos permitira borrar el codigo de barras.
            Dim ventanaBorrarCB As frmEliminarCBarras = New frmEliminarCBarras(conn, coordenadas, tam, miConfiguracion,
                                                                                 colorearControles, Me.grid_Codigos.CurrentRow.Cells("Codigos de barras").Value)

            ' The dialog only confirms the deletion; the delete itself uses the barcode read again
            ' from the current row together with idProducto.
            If ventanaBorrarCB.ShowDialog() = DialogResult.OK Then
                objPrincipal.EliminarCodigoBarras(BD_Local, conn, Me.grid_Codigos.CurrentRow.Cells("Codigos de barras").Value,
                                               idProducto, Me.grid_Codigos, codEmpresa, usarWhereCodEmpresa)
            End If
        End If


    End Sub

    Private Sub frm_ProductoLibro_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        frmStock = Nothing
    End Sub

    Private Sub cmdQuitarImagen_Click(sender As Object, e As EventArgs) Handles cmdQuitarImagen.Click
        Me.picImagen.Image = Nothing
        ' An empty Tag marks that the product has no image path, mirroring CargarFoto, which
        ' stores the path there.
        Me.picImagen.Tag = ""
        If Me.activarControlCambios = True Then
            If Me.cambioRealizado = True Then
                ' ModoCambios is called only while change tracking is on and a change has already
                ' been flagged.
                Me.ModoCambios()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Plain data holder filled by CargarCodBarras, with one instance per row of
    ''' CodigosBarras_Articulos.
    ''' </summary>
    Private Class CodigoBarrasProducto
        Public idProducto As Long
        Public tipoCodigo As String
        Public codigoBarras As String
        Public proveedor As String
        Public descripcion As String
        Public nombre As String
        Public unidades As Integer
        Public margen As Double
        Public precio As Double
        Public coste As Double
        Public impuesto As Double
    End Class

End Class
