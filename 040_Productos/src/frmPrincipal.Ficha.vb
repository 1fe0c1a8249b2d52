' Loads one product record into the form's controls and handles the product form's navigation and
' new-product buttons. cargardatosproducto reads CodigoDato and fills the controls from the
' product table, its tariff family and, when enabled, its electronic-invoicing row. The grid
' double-click handlers set CodigoDato from the clicked row before calling it, so the selected
' code and the loaded data stay in step. The new and cancel handlers swap which buttons are
' visible to move between adding and browsing.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO


Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form


    'Cargamos los datos del producto
    Sub cargardatosproducto()
        Dim sql As String
        ' A zero code means no product is selected yet. The string from Fachadaultimoiditem is run
        ' as a query, and its ID column becomes the code, or 1 when that ID is null.
        If CodigoDato = 0 Then
            Dim idMax As String
            idMax = Fachadaultimoiditem(AS_LIMITEPRODUCTOS)
            Dim dt As DataTableReader = Fachada.ConsultaBD_DataTableReader(idMax)
            If (dt.Read()) Then
                CodigoDato = IIf(IsDBNull(dt("ID")), 1, dt("ID"))
            End If
            dt.Close()
        End If
        lb_codigoproducto.Text = CodigoDato

        ' Each row read overwrites the same controls, so if several rows matched, the last one
        ' read is what stays on screen.
        sql = "SELECT * FROM T_PRODUCTOS WHERE ID=" & CodigoDato & ""
        Dim dt2 As DataTableReader = Fachada.ConsultaBD_DataTableReader(sql)
        While (dt2.Read())

            TipoVenta = IIf(IsDBNull(dt2("AS_TIPOVENTA")), 0, dt2("AS_TIPOVENTA"))
            ' A null zone becomes -1, and only positive values are applied, so zero or null leaves
            ' the list's current selection unchanged.
            Dim ultimazona As Integer = IIf(IsDBNull(dt2("ZONASDECLIENTE")), -1, dt2("ZONASDECLIENTE"))
            If ultimazona > 0 Then List_zonas.SelectedValue = ultimazona
            ' Sale type 0 checks only ingredients and 1 checks only sale. Type 2 and any other
            ' value, for example 5, check both.
            Select Case TipoVenta
                Case 0
                    rd_venta.Checked = False
                    rd_ingredientes.Checked = True
                    rd_ambos.Checked = False
                Case 1
                    rd_venta.Checked = True
                    rd_ingredientes.Checked = False
                    rd_ambos.Checked = False
                Case 2
                    rd_venta.Checked = False
                    rd_ingredientes.Checked = False
                    rd_ambos.Checked = True
                Case Else
                    rd_venta.Checked = False
                    rd_ingredientes.Checked = False
                    rd_ambos.Checked = True
            End Select


            ' A null column gives 0, which leaves the box unchecked. Any nonzero value checks it.
            cajareg = IIf(IsDBNull(dt2("CAJAREGISTRADORA")), 0, dt2("CAJAREGISTRADORA"))
            If cajareg = False Then
                Check_mostrarcaja.Checked = False
            Else
                Check_mostrarcaja.Checked = True
            End If

            ' Null text columns here and in the text boxes below fall back to defprov rather than
            ' to an empty string.
            ObjProveedor = IIf(IsDBNull(dt2("PROVEEDOR")), defprov, dt2("PROVEEDOR"))

            lblProveedor.Text = ObjProveedor
            ' The label's Tag carries the supplier code, with -1 meaning none.
            lblProveedor.Tag = IIf(IsDBNull(dt2("AS_CODIGOPROVEEDOR")), -1, dt2("AS_CODIGOPROVEEDOR"))

            txt_nombre.Text = IIf(IsDBNull(dt2("Descripcion_Producto")), defprov, dt2("Descripcion_Producto"))
            txt_codigobarras.Text = IIf(IsDBNull(dt2("Codigo_de_Barras")), defprov, dt2("Codigo_de_Barras"))
            txt_coste.Text = IIf(IsDBNull(dt2("Precio_de_Coste")), defprov, dt2("Precio_de_Coste"))
            txt_impuesto.Text = IIf(IsDBNull(dt2("Impuesto_Repercutido")), defprov, dt2("Impuesto_Repercutido"))
            txt_precioventa.Text = IIf(IsDBNull(dt2("Precio_de_Venta")), defprov, dt2("Precio_de_Venta"))
            txt_descripcion.Text = IIf(IsDBNull(dt2("Descripcion")), defprov, dt2("Descripcion"))
            txt_posicionpantalla.Text = IIf(IsDBNull(dt2("Posicion_en_Pantalla")), defprov, dt2("Posicion_en_Pantalla"))
            txt_stockactual.Text = IIf(IsDBNull(dt2("Stock_Actual")), defprov, dt2("Stock_Actual"))
            txt_stockminimo.Text = IIf(IsDBNull(dt2("Stock_Minimo")), defprov, dt2("Stock_Minimo"))
            cb_unidadesdemedia.Text = IIf(IsDBNull(dt2("Unidades_de_Media")), defprov, dt2("Unidades_de_Media"))

            ' COLOR is read as an ARGB integer, and alpha is forced to 255 so the button is drawn
            ' opaque. In both branches colorproducto is taken from the button's Tag.
            Dim colorprod As String = IIf(IsDBNull(dt2("COLOR")), "", dt2("COLOR"))
            If colorprod.Length > 0 Then
                Bt_color.BackColor = Color.FromArgb(255, Color.FromArgb(dt2("COLOR")))
                colorproducto = Bt_color.Tag
            Else
                Bt_color.BackColor = color_boton
                colorproducto = Bt_color.Tag
            End If


            'Ponemos la imagen del producto
            On Error Resume Next
            ' The picture is cleared for each row so that an earlier product's image does not
            ' remain when this one has no usable file.
            pic_imagen.Tag = ""
            pic_imagen.Image = Nothing
            On Error GoTo 0
            If IsDBNull(dt2("IMAGEN PRODUCTO")) = False Then
                If dt2("IMAGEN PRODUCTO").ToString.Length > 0 Then
                    ' Image paths are relative to Application.StartupPath. When the file is absent
                    ' the picture stays empty, but imagenproducto still receives the stored name.
                    If File.Exists(Application.StartupPath & "\" & dt2("IMAGEN PRODUCTO")) Then
                        On Error Resume Next
                        ' With Resume Next active, an unreadable image file leaves the picture
                        ' empty instead of raising an error.
                        pic_imagen.Image = Image.FromFile(Application.StartupPath & "\" & dt2("IMAGEN PRODUCTO"))
                        pic_imagen.Tag = dt2("IMAGEN PRODUCTO")
                        On Error GoTo 0
                    End If
                End If


                imagenproducto = dt2("IMAGEN PRODUCTO")
            Else
                On Error Resume Next
                pic_imagen.Image = Nothing
                On Error GoTo 0
            End If

        End While
        dt2.Close()

        'explotamos la show familia
        lb_nombrefamilias.Text = defprov
        ' Defaults are set before the query, so a product with no tariff row shows defprov and -1.
        ' lblCodFamAnterior holds a second copy of the loaded family code.
        lblCodFamilia.Tag = -1
        lblCodFamAnterior.Tag = -1

        Dim nombrefamilia As String
        nombrefamilia = "SELECT TA.*, F.AS_CODIGOFAMILIA AS AS_CODIGOFAMILIA, F.DESCRIPCION FAMILIA,TA.DESCRIPCION DESCRIPCIONTARIFA FROM T_TARIFASDEARTICULOS TA INNER JOIN T_TARIFASDEARTICULOS_FAMILIAS F ON TA.COD_TARIFA_FAMILIA=F.AS_CODIGOFAMILIA WHERE TA.CODIGO=" & CodigoDato

        Dim dt3 As DataTableReader = Fachada.ConsultaBD_DataTableReader(nombrefamilia)
        ' Only the first joined tariff row is used.
        If (dt3.Read()) Then
            lb_nombrefamilias.Text = IIf(IsDBNull(dt3("DESCRIPCION")), defprov, dt3("DESCRIPCION"))
            lblCodFamilia.Tag = IIf(IsDBNull(dt3("COD_TARIFA_FAMILIA")), -1, dt3("COD_TARIFA_FAMILIA"))
            lblCodFamAnterior.Tag = IIf(IsDBNull(dt3("COD_TARIFA_FAMILIA")), -1, dt3("COD_TARIFA_FAMILIA"))
        End If
        dt3.Close()

        ' This step runs only when ServicioExternoFactElec is set. Null columns get the fixed
        ' defaults shown. If no row exists, the controls keep whatever values they already held.
        If ServicioExternoFactElec Then
            'cargarlosdatoscr
            Dim sqlcr As String
            sqlcr = "SELECT * FROM T_PRODUCTOS_FacturacionElectronica WHERE AS_CODPRODUCTO = " & CodigoDato

            Dim dt_ As DataTableReader = Fachada.ConsultaBD_DataTableReader(sqlcr)
            If dt_.Read() Then
                cmbTipoProdCR.Text = IIf(IsDBNull(dt_("AS_TIPOCR")), "Bien", dt_("AS_TIPOCR"))
                cmbCodImpCR.Text = IIf(IsDBNull(dt_("AS_CODTIPOIMPUESTO")), "01 - Ventas", dt_("AS_CODTIPOIMPUESTO"))
                txtCodCabys.Text = IIf(IsDBNull(dt_("AS_CODIGOCABYS")), "", dt_("AS_CODIGOCABYS"))
                cmbCodTarifaImpuesto.Text = IIf(IsDBNull(dt_("AS_CODTARIFAIMPUESTO")), "08 - Tarifa general 13%", dt_("AS_CODTARIFAIMPUESTO"))
            End If
            dt_.Close()
        End If
    End Sub


    Sub cargarfamilia()
        Dim resp As MsgBoxResult
        ' Displays the current product code in a message box.
        resp = MsgBox(CodigoDato)
    End Sub

    Private Sub bt_cerrar_Click(sender As Object, e As EventArgs) Handles bt_salir.Click
        ' The client connection reference is cleared before the form closes.
        conClientes = Nothing
        Me.Close()

    End Sub

    Sub cargardatosfamilias()
        Dim sql As String
        sql = "SELECT * FROM T_TARIFASDEARTICULOS_FAMILIAS"
        Dim dt As DataTableReader = Fachada.ConsultaBD_DataTableReader(sql)
        ' Walks every family row and tests DESCRIPCION for null, then closes the reader after the
        ' loop.
        While (dt.Read())
            If Not IsDBNull(dt("DESCRIPCION")) Then
            End If
        End While
        dt.Close()
    End Sub

    Private Sub b_verproductos_Click(sender As Object, e As EventArgs) Handles bt_ver_venta.Click
        ' Shows the list panel and then fills it.
        fr_VerProductos.Visible = True
        cargaringredientes()
    End Sub

    Private Sub b_veringredientes_Click(sender As Object, e As EventArgs) Handles bt_ver_ingredientes.Click
        fr_VerProductos.Visible = True
        cargarproductos()
    End Sub

    Private Sub b_cerrarlistadot_Click(sender As Object, e As EventArgs)
        conClientes = Nothing
        Me.Close()
    End Sub

    Private Sub grid_productosventas_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_productosventas.CellDoubleClick
        ' Row index -1 is the header row, so header double-clicks are ignored. An out-of-range
        ' position falls back to row 0.
        If e.RowIndex > -1 Then
            Dim pos As Long = e.RowIndex
            If pos < 0 Or pos >= grid_productosventas.Rows.Count Then pos = 0
            ' The first cell holds the product code. It replaces CodigoDato so that the reload,
            ' the list refresh and later saves all refer to the clicked product.
            CodigoSeleccionado = grid_productosventas.Rows(pos).Cells(0).Value.ToString
            CodigoDato = CodigoSeleccionado
            cargardatosproducto()
            cargarproductos()
            txt_buscanombre.Text = ""
            colorcajatexto()
            txt_nombre.Focus()
            ' This is set after colorcajatexto so the highlight is applied last.
            txt_nombre.BackColor = color_resalto
        End If
    End Sub

    Private Sub grid_ingredientes_cell_dobleclick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_ingredientes.CellDoubleClick
        If e.RowIndex > -1 Then
            Dim pos As Long = e.RowIndex
            If pos < 0 Or pos >= grid_ingredientes.Rows.Count Then pos = 0
            CodigoSeleccionado = grid_ingredientes.Rows(pos).Cells(0).Value.ToString
            CodigoDato = CodigoSeleccionado
            ' The ingredients grid reloads only the product fields, not the lists.
            cargardatosproducto()
        End If
    End Sub

    Private Sub bt_cancelar_Click(sender As Object, e As EventArgs) Handles bt_cancelar.Click
        ' Restores the browsing button set before PantallaInicial resets the screen.
        bt_salir.Visible = True
        cmdnuevo.Visible = True
        cmdmodificar.Visible = True
        bt_aceptar.Visible = False
        bt_cancelar.Visible = False
        cmdBuscar.Visible = True

        PantallaInicial()

    End Sub

    Private Sub cmdnuevo_Click(sender As Object, e As EventArgs) Handles cmdnuevo.Click

        ' A False result from the limit check lets the add go ahead. Otherwise the limit notice
        ' dialog is shown instead.
        If ControlLimite.ComprobarLimiteItems(AS_LIMITEPRODUCTOS) = False Then
            limpiarcajas()


            bt_aceptar.Visible = True
            bt_cancelar.Visible = True
            cmdnuevo.Visible = False
            cmdeliminar.Visible = False
            cmdmodificar.Visible = False
            bt_salir.Visible = False
            cmdBuscar.Visible = False

            ' Cancel and accept take the positions of the delete and exit buttons, which are
            ' hidden during the add.
            bt_cancelar.Location = cmdeliminar.Location
            bt_aceptar.Location = bt_salir.Location

            ' PasoActual "0" and tipoAltaModificacion AGREGAR mark the form as adding. Current
            ' stock stays disabled for a new product.
            PasoActual = "0"
            colorcajatexto()
            txt_nombre.BackColor = color_foco
            Check_mostrarcaja.ForeColor = Color.Black
            rd_cocina.ForeColor = Color.Black
            rd_ambos.ForeColor = Color.Black
            rd_barra.ForeColor = Color.Black
            rd_ingredientes.ForeColor = Color.Black
            rd_venta.ForeColor = Color.Black
            habilitardatos()
            txt_stockactual.Enabled = False
            tipoAltaModificacion = VariablesGlobales.AGREGAR
            txt_nombre.Focus()
        Else
            Dim avisolimite As New Avisos.frmAvisoLimite(_conexion, _disco, _procesador, _red, _idTraduccion, Productos.AS_LIMITEPRODUCTOS)
            Dim resp As DialogResult = avisolimite.ShowDialog()
        End If


    End Sub


    ''' <summary>
    ''' Returns True when the file is 75000 bytes or smaller. For example, a 74000-byte file gives
    ''' True and an 80000-byte file gives False. FileLen raises an error when the path does not
    ''' exist.
    ''' </summary>
    Private Function reducirimagen(ByVal Imagen As String) As Boolean
        Dim len As Long

        len = FileLen(Imagen)

        If len > 75000 Then
            Return False
            'si la longitud es mayor de 75000. Problemas nuevos del sistema
        Else
            Return True
        End If

    End Function


End Class
