' Saves a product from this form and supports the pickers and key filters used while editing it.
' The accept handler first looks for an existing code or barcode. Then, depending on Modo, it
' inserts into ProductosEnTransito, updates ProductosGenericos, or activates the transit record
' and deletes the generic one. guardar_datos validates through FicheroValido, copies the chosen
' image into MEDIA under the startup path, and builds a list of [Column] = value pairs from the
' controls. It then reloads and reselects the grid row. The colour and image pickers leave their
' values in the Tag of picColor and picImagen, which guardar_datos reads later.
Imports System.Data.OleDb
Imports System.IO

Partial Public Class frm_ProductoTexGenerico
    Inherits System.Windows.Forms.Form

    Private Sub bt_aceptar_Click(sender As Object, e As EventArgs)
        ' ExisteCodigo yields -1 when nothing matches. Any other value is treated as the clashing
        ' row and passed to obtenernomProdXCodigo to name that product in the message.
        Dim fila As Long = oPrincipal.ExisteCodigo(Me.cConexion, txtcodigo.Text, CodEmpresa)

        ' The barcode is looked up only when a barcode was typed and the code itself is free, so a
        ' code clash is the one reported when both exist.
        If (txtCodigoBarras.Text.Length > 0 And fila = -1) Then
            fila = oPrincipal.ComprobarCodBarras(Me.cConexion, txtCodigoBarras.Text, CodEmpresa)
        End If
        Select Case Modo
            Case "Nuevo"
                If fila = -1 Then
                    If guardar_datos() Then
                        Limpiar_Controles()
                        ' After a successful new save, PermiteModificar is read again from the
                        ' restrictions for this form's name.
                        PermiteModificar = oRestricciones.ObtenerRestriccionModificar(Me.Name)
                    End If
                Else

                    Dim selec As MsgBoxResult
                    ' Str puts a leading space before non-negative numbers, so row 15 reaches the
                    ' lookup as " 15".
                    selec = MsgBox("No es posible guardar este producto porque ya existe este código o código de barras: " & oPrincipal.obtenernomProdXCodigo(Me.cConexion, Str(fila)), MsgBoxStyle.Information, "Información")
                    Exit Sub

                End If
            ' Same duplicate rule as Nuevo, but PermiteModificar is not refreshed afterwards.
            Case "Ampliacion"
                If fila = -1 Then
                    If guardar_datos() Then Limpiar_Controles()
                Else
                    MsgBox("No es posible guardar este producto porque ya existe este código o código de barras: " & oPrincipal.obtenernomProdXCodigo(Me.cConexion, Str(fila)), MsgBoxStyle.Information, "Información")
                    Exit Sub
                End If
            ' Actualizar ignores the duplicate result and never calls guardar_datos, so no field
            ' validation or image copy happens on this path.
            Case "Actualizar"
                ActualizarProductoYVuelveAFicha()

                Limpiar_Controles()
        End Select
    End Sub

    Private Sub ActualizarProductoYVuelveAFicha()

        ' Builds activo='-1', using -1 as the true value; MostrarEnCaja below follows the same
        ' -1/0 convention.
        Dim txtsql As String = "activo='" & -1 & "'"
        ' The transit record is activated before the generic one is removed. Both calls are scoped
        ' by Referencia, FiltroTienda and the company, and the grid is then reloaded before the
        ' product is shown.
        Me.cConexion.Update_BD_Local("ProductosEnTransito", txtsql, Referencia, FiltroTienda, "CodigoEmpresa=" & CodEmpresa, True, "", "", "", cuentaOsql)
        Me.cConexion.Delete_BD_Local("ProductosGenericos", Referencia, FiltroTienda, "CodigoEmpresa=" & CodEmpresa)
        oPrincipal.cargarGridProductos(cnOleDb, Me.grid_Productos, grid_Albaranes, True, True, False, False, False)

        MostrarProducto()

    End Sub
    Public Function guardar_datos() As Boolean
        Dim Sql As String = ""
        Dim resul As Boolean = False

        If FicheroValido() Then
            ' Errors here are ignored, so the product is still saved when no image was chosen or
            ' the copy fails. NombreImagen then gets whatever file name was obtained, or an empty
            ' text.
            On Error Resume Next
            Dim txtImagenOrigen As String = picImagen.Tag
            Dim txtImagenFinal As String = Path.GetFileName(txtImagenOrigen)
            FileCopy(txtImagenOrigen, Application.StartupPath & "\MEDIA\" & txtImagenFinal)
            On Error GoTo 0


            ' Each numeric column falls back to 0 when its box is left empty.
            Dim dPrecio As Double = 0
            Dim dImpuesto As Double = 0
            Dim dSegundoImpuesto As Double = 0
            Dim dCoste As Double = 0
            Dim dMargen As Double = 0
            Dim iStockMinimo As Double = 0
            Dim iStock As Double = 0

            ' Price, tax, cost and margin go through implicit conversion. The two stock values use
            ' Val, which keeps only the leading number, so "12abc" gives 12.
            If txtPrecio.Text.Length > 0 Then dPrecio = txtPrecio.Text
            If txtImpuesto.Text.Length > 0 Then dImpuesto = txtImpuesto.Text
            If txtSegundoImpuesto.Text.Length > 0 Then dSegundoImpuesto = txtSegundoImpuesto.Text
            If txtCoste.Text.Length > 0 Then dCoste = txtCoste.Text
            If txtmargen.Text.Length > 0 Then dMargen = txtmargen.Text
            If txtStockMinimo.Text.Length > 0 Then iStockMinimo = Val(txtStockMinimo.Text)
            If txtStock.Text.Length > 0 Then iStock = Val(txtStock.Text)

            ' The pairs carry no SQL keyword; the connection methods receive them as is. Text
            ' values get single quotes doubled, so O'Neil is written as 'O''Neil'.
            Sql = Sql & "[CodigoEmpresa] = '" & CodEmpresa & "'"
            Sql = Sql & ",[Referencia] = '" & Replace(txtcodigo.Text, "'", "''") & "'"
            Sql = Sql & ",[Nombre] = '" & Replace(txtnombre.Text, "'", "''") & "'"
            Sql = Sql & ",[CodFamilia] = " & cbSeccion.SelectedValue & ""
            Sql = Sql & ",[CodProveedor] = " & cbProveedor.SelectedValue & ""
            ' Brand is optional and is written as Null when nothing is selected. Section and
            ' provider must have a selection, which FicheroValido checks.
            Sql = Sql & ",[CodMarca] = " & IIf(IsNothing(cbMarca.SelectedValue), "Null", cbMarca.SelectedValue) & ""
            Sql = Sql & ",[RefProveedor] ='" & Replace(txtCodProveedor.Text, "'", "''") & "'"
            Sql = Sql & ",[Coste] = " & dCoste & ""
            Sql = Sql & ",[Margen] = " & dMargen & ""
            Sql = Sql & ",[PrecioVenta] = " & dPrecio & ""
            Sql = Sql & ",[Impuestos] = " & dImpuesto & ""
            Sql = Sql & ",[SegundoImpuesto] = " & dSegundoImpuesto & ""
            Sql = Sql & ",[StockMinimo] = " & iStockMinimo & ""
            Sql = Sql & ",[Stock] = " & iStock & ""
            Sql = Sql & ",[CodigoBarras] ='" & Replace(txtCodigoBarras.Text, "'", "''") & "'"
            ' Temporada is written only when ModoOrigen contains one of these words, compared in
            ' upper case, and a season is selected. Otherwise the column is left out of the list.
            If ModoOrigen.ToUpper.Contains("NUEVO") Or ModoOrigen.ToUpper.Contains("AMPLIACION") Or ModoOrigen.ToUpper.Contains("PARKING") Or ModoOrigen.ToUpper.Contains("GENERAR") Then
                If Not IsNothing(cbTemporada.SelectedValue) Then
                    Sql = Sql & ",[Temporada] = " & IIf(IsNothing(cbTemporada.SelectedValue), "", cbTemporada.SelectedValue) & ""
                End If
            End If
            If chMostrarEnCaja.Checked = True Then
                Sql = Sql & ",[MostrarEnCaja] = " & -1 & ""
            ElseIf chMostrarEnCaja.Checked = False Then
                Sql = Sql & ",[MostrarEnCaja] = " & 0 & ""
            End If
            ' The Tag holds the ARGB integer as text, set by SeleccionarColor. When it is empty,
            ' the Color column is not written.
            If CStr(picColor.Tag) <> "" Then
                Sql = Sql & ",[Color] = " & picColor.Tag & ""
            End If
            Sql = Sql & ",[NombreImagen] = '" & txtImagenFinal & "'"
            ' UsuarioCrea is included on both the insert and the update path.
            Sql = Sql & ",[UsuarioCrea] = " & CodUsuario & ""


            ' Only Nuevo inserts and adds FechaCreacion in the current culture's short date
            ' format. Ampliacion updates ProductosGenericos and adds a CodTienda condition when
            ' FiltroTienda is true. Any other Modo writes nothing, but the grid is still reloaded
            ' and True is returned.
            If Modo = "Nuevo" Then
                Sql = Sql & ",FechaCreacion='" & Date.Now.ToShortDateString & "'"
                Me.cConexion.Insert_BD_Local("ProductosEnTransito", Sql, Referencia, FiltroTienda, "")
            ElseIf Modo = "Ampliacion" Then

                Me.cConexion.Update_BD_Local("ProductosGenericos", Sql, Referencia, FiltroTienda, "CodigoEmpresa=" & CodEmpresa & IIf(FiltroTienda, " AND CodTienda='" & CodTienda & "'", ""), True, 3, "Referencia", "", cuentaOsql)

            End If

            oPrincipal.cargarGridProductos(cnOleDb, Me.grid_Productos, grid_Albaranes, True, True, False, False, False)
            ' Reselects the row whose Referencia matches, so MostrarProducto shows the saved
            ' product.
            oPrincipal.BuscarEnGrid(CodEmpresa, Referencia, "Referencia", "Referencia", Me.grid_Productos)
            MostrarProducto()
            resul = True
        End If

        Return resul
    End Function

    ''' <summary>
    ''' When a tax is typed and electronic invoicing is both enabled and consented, the rate is
    ''' checked first; CDbl requires the text to be numeric. The required fields are then checked in
    ''' the order code, name, price, tax, provider, section. The first one missing gets a message
    ''' and focus, and False is returned.
    ''' </summary>
    Private Function FicheroValido() As Boolean
        If txtImpuesto.Text.Length > 0 Then
            If oPrincipal.TieneActivadoVeriFactu(Me.cConexion) AndAlso oPrincipal.ExisteConsentimientoVeriFactu(Me.cConexion) Then
                Dim ConexionFE As New FacturacionElectronicaPV.ConexionNet(Me.cConexion._conexion)
                If Not FacturacionElectronicaPeru.FuncionesComunes.ComprobarImpuesto(ConexionFE, CDbl(txtImpuesto.Text), False) Then
                    MsgBox("El impuesto " & txtImpuesto.Text & " no es válido para la facturación electrónica.", MsgBoxStyle.Information, "VeriFactu")
                    txtImpuesto.Focus()
                    Return False
                End If
            End If
        End If

        If txtcodigo.Text.Length > 0 Then
            If txtnombre.Text.Length > 0 Then
                If txtPrecio.Text.Length > 0 Then
                    If txtImpuesto.Text.Length > 0 Then
                        If cbProveedor.SelectedIndex > -1 Then
                            If cbSeccion.SelectedIndex > -1 Then
                                Return True
                            Else
                                MsgBox("Debe seleccionar una sección.", MsgBoxStyle.Information, "Aviso")
                                cbSeccion.Focus()
                                Return False
                            End If
                        Else
                            MsgBox("Debe seleccionar un proveedor.", MsgBoxStyle.Information, "Aviso")
                            cbProveedor.Focus()
                            Return False
                        End If
                    Else
                        MsgBox("Debe introducir el impuesto.", MsgBoxStyle.Information, "Aviso")
                        txtImpuesto.Focus()
                        Return False
                    End If
                Else
                    MsgBox("Debe introducir el precio.", MsgBoxStyle.Information, "Aviso")
                    txtPrecio.Focus()
                    Return False
                End If
            Else
                MsgBox("Debe introducir el nombre.", MsgBoxStyle.Information, "Aviso")
                txtnombre.Focus()
                Return False
            End If
        Else
            MsgBox("Debe introducir el código.", MsgBoxStyle.Information, "Aviso")
            txtcodigo.Focus()
            Return False
        End If
    End Function

    Private Sub lblSelColor_Click(sender As Object, e As EventArgs)
        SeleccionarColor()
    End Sub

    Private Sub SeleccionarColor()
        Dim ColorDlg As New ColorDialog
        If ColorDlg.ShowDialog() = DialogResult.OK Then
            ' ToArgb gives an Integer whose text form is never empty; opaque red, for example,
            ' becomes "-65536".
            Dim TextoArgb As String = ColorDlg.Color.ToArgb
            If TextoArgb.Length > 0 Then
                picColor.Tag = TextoArgb
                picColor.BackColor = ColorDlg.Color
                lblEjemploColor.BackColor = ColorDlg.Color
                ' The form enters change mode only when editing is permitted and DetectarCambios
                ' is set.
                If PermiteModificar Then
                    If DetectarCambios = True Then
                        ModoCambios()
                    End If
                End If

            End If
        End If
    End Sub

    Private Sub picImagen_Click(sender As Object, e As EventArgs) Handles picImagen.Click
        Me.SeleccionarImagen()
    End Sub

    Private Sub SeleccionarImagen()
        Dim IMGDlg As New OpenFileDialog
        IMGDlg.Title = "Seleccionar Fichero de imagen"
        IMGDlg.InitialDirectory = Application.StartupPath
        IMGDlg.Filter = "(Jpeg)(.jpg)|*.jpg|(Gif)(.gif)|*.gif|(Bmp)(.bmp)|*.bmp|(Png)(.png)|*.png"
        IMGDlg.FilterIndex = 1
        IMGDlg.RestoreDirectory = True
        If IMGDlg.ShowDialog() = DialogResult.OK Then
            Dim txtPathImagen As String = IMGDlg.FileName
            If txtPathImagen.Length > 0 Then
                ' The path is stored in the Tag only after the size check passes, and
                ' guardar_datos copies from that Tag.
                If TamFicheroValido(txtPathImagen) Then
                    picImagen.Tag = txtPathImagen
                    picImagen.Load(txtPathImagen)
                    If PermiteModificar Then
                        If DetectarCambios = True Then
                            ModoCambios()
                        End If
                    End If

                Else
                    MsgBox("El fichero pasador es demasiado grande y no se puede guardar. Tamaño máximo de 100kb", MsgBoxStyle.Information, "Información")
                End If
            End If
        End If
    End Sub


    Private Function TamFicheroValido(ByVal ficheroValido As String) As Boolean
        Dim TamFichValido As Boolean = False

        ' getTamFile rounds kilobytes to two decimals. A 102,401-byte file gives 100.00 and is
        ' accepted, while 102,410 bytes gives 100.01 and is rejected. A missing file counts as 0
        ' and passes.
        If getTamFile(ficheroValido) <= 100 Then TamFichValido = True  ' solo acepta si los ficheros son inferiores a cien Kb

        Return TamFichValido

    End Function

    Function getTamFile(path As String) As Double
        Dim Tam As FileInfo = New FileInfo(path)

        If Tam.Exists Then
            Return Math.Round((Tam.Length / 1024), 2)
        Else
            Return 0
        End If
    End Function

    Private Sub txtSegundoImpuesto_KeyPress(sender As Object, e As KeyPressEventArgs)
        Dim Comprobaciones As New Utilidades.Comprobaciones()
        ' The typed key is replaced by whatever textoNumerico returns for it, given the sender and
        ' SeparadorDecimal.
        e.KeyChar = Comprobaciones.textoNumerico(e.KeyChar, sender, SeparadorDecimal)
    End Sub
    ''' <summary>
    ''' Same replacement pattern, but through textoSoloNumeros and without a decimal separator.
    ''' </summary>
    Private Sub soloNumeros(sender As Object, e As KeyPressEventArgs)
        Dim Comprobaciones As New Utilidades.Comprobaciones()
        e.KeyChar = Comprobaciones.textoSoloNumeros(e.KeyChar)

    End Sub

End Class
